/*
 * Concrete wrapper over an existing Java Reference object; it resolves only the class handle and
 * adds no methods of its own.
 */
namespace java.lang.ref_ {
    using Caffeine.Jni;
    
    
    public sealed class ReferenceJNIImpl : Reference {
        
        private static Caffeine.Jni.JClass clazz;
        
        static ReferenceJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/ref/Reference");
        }
        
        public ReferenceJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
    }
}
