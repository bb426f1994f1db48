/*
 * Binds the Java IllegalMonitorStateException class so C# can create Java instances, optionally
 * with a message, or wrap one received from Java.
 */
namespace java.lang {
    using global::System;
    
    
    public class IllegalMonitorStateException : java.lang.RuntimeException {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Resolves the class and both constructors once, before any constructor below runs. The
        /// no-argument and message constructors map to ctor0 and ctor1 by their JNI signatures.
        /// </summary>
        static IllegalMonitorStateException() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/IllegalMonitorStateException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public IllegalMonitorStateException() : 
                base(ctor0, new object[0]) {
        }
        
        public IllegalMonitorStateException(java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;

        protected IllegalMonitorStateException(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /// <summary>
        /// Wraps an existing Java object without running any Java constructor.
        /// </summary>
        public IllegalMonitorStateException(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
