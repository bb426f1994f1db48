/*
 * Binds the Java ArithmeticException class so C# can create new Java instances, with or without a
 * message, or wrap an existing reference.
 */
namespace java.lang {
    using global::System;
    
    
    public class ArithmeticException : java.lang.RuntimeException {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Both constructor IDs are looked up by JNI signature: "()V" takes no arguments and
        /// "(Ljava/lang/String;)V" takes the message, matching the two public constructors.
        /// </summary>
        static ArithmeticException() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/ArithmeticException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public ArithmeticException() : 
                base(ctor0, new object[0]) {
        }
        
        public ArithmeticException(java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        /// <summary>
        /// Lets a derived wrapper pass its own Java constructor ID and arguments through this class
        /// to the base.
        /// </summary>
        protected ArithmeticException(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public ArithmeticException(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
