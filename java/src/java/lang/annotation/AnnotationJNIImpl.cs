/*
 * Lets C# call the four java.lang.annotation.Annotation interface methods on any Java annotation
 * object, through method IDs resolved once on the interface. Package uses this class to wrap the
 * annotations it returns.
 */
namespace java.lang.annotation {
    using global::System;
    
    
    public sealed class AnnotationJNIImpl : java.lang.Object, java.lang.annotation.Annotation {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static AnnotationJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/annotation/Annotation");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            annotationType_mid3 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
        }

        public AnnotationJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public bool equals(java.lang.Object arg0) {
            // arg0 is passed to the Java equals as is, so equality is decided by the Java
            // annotation, not by C# reference comparison.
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
            // The hash is computed by the Java object and returned unchanged as a C# int.
            int __return_val = hashCode_mid2.CallInt(this);
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod hashCode_mid2;
        
        public java.lang.Class annotationType() {
            // The Java Class object describing the annotation's interface type comes back wrapped
            // in a new java.lang.Class on each call.
            java.lang.Class __return_val = new java.lang.Class(annotationType_mid3.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod annotationType_mid3;
    }
}
