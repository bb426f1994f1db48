/*
 * Wraps the Java TooManyListenersException for C# code through JNI. The static constructor
 * resolves the class and its no-argument and String constructors by descriptor. Each C#
 * constructor then passes the matching handle and its arguments to the base exception wrapper.
 */
namespace java.util {
    using System;
    using Caffeine.Jni;
    
    
    public class TooManyListenersException : java.lang.Exception {
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        static TooManyListenersException() {
            clazz = JClass.ForName("java/util/TooManyListenersException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public TooManyListenersException() : 
                base(ctor0, new object[0]) {
        }
        
        public TooManyListenersException(java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        protected TooManyListenersException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Adopts an existing Java object reference instead of constructing a new Java exception.
        /// </summary>
        public TooManyListenersException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
