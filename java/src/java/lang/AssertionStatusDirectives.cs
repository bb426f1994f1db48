/*
 * Wraps the Java AssertionStatusDirectives class. No Java constructor is bound, so instances come
 * only from wrapping an existing reference or from a derived wrapper passing its own constructor
 * ID.
 */
namespace java.lang {
    using global::System;
    
    
    internal class AssertionStatusDirectives : java.lang.Object {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static AssertionStatusDirectives() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/AssertionStatusDirectives");
        }
        
        protected AssertionStatusDirectives(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public AssertionStatusDirectives(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
