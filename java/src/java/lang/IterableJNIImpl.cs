/*
 * Lets C# call iterator() on any Java object that implements java.lang.Iterable, using a method ID
 * looked up on the interface itself.
 */
namespace java.lang {
    using global::System;
    
    
    public sealed class IterableJNIImpl : java.lang.Object, java.lang.Iterable {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static IterableJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/Iterable");
            iterator_mid0 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
        }

        public IterableJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public java.util.Iterator iterator() {
            // The result is wrapped in the generic IteratorJNIImpl, not in a wrapper for the
            // concrete Java iterator class.
            java.util.IteratorJNIImpl __return_val = new java.util.IteratorJNIImpl(iterator_mid0.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod iterator_mid0;
    }
}
