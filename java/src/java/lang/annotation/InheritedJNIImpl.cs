/*
 * Wraps a Java object of the java.lang.annotation.Inherited annotation type so C# can call its
 * Annotation methods. Method IDs for equals, toString, hashCode and annotationType are resolved on
 * the Inherited class once and reused for every call. These four are the only methods bound, so
 * anything else needs another wrapper.
 */
namespace java.lang.annotation {
    using global::System;
    
    
    public sealed class InheritedJNIImpl : java.lang.Object, java.lang.annotation.Inherited, java.lang.annotation.Annotation {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static InheritedJNIImpl() {
            // Each signature here matches the one AnnotationJNIImpl uses, so both wrappers expose
            // the same four calls.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/annotation/Inherited");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            annotationType_mid3 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
        }

        public InheritedJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public bool equals(java.lang.Object arg0) {
            // Equality is decided by the Java equals on the wrapped annotation, with arg0
            // forwarded unchanged.
            bool __return_val = equals_mid0.CallBoolean(this, new object[] {
                        arg0});
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod equals_mid0;
        
        public java.lang.String toString() {
            java.lang.String __return_val = new java.lang.String(toString_mid1.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod toString_mid1;
        
        public int hashCode() {
            int __return_val = hashCode_mid2.CallInt(this);
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod hashCode_mid2;
        
        public java.lang.Class annotationType() {
            // Returns a new java.lang.Class wrapper on each call, so compare results with Java
            // equals rather than C# reference equality.
            java.lang.Class __return_val = new java.lang.Class(annotationType_mid3.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod annotationType_mid3;
    }
}
