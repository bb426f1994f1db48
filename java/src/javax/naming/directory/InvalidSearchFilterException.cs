/*
 * Wraps javax.naming.directory.InvalidSearchFilterException through JNI. The static constructor
 * resolves the class and its no-argument and String constructors by descriptor. Each C#
 * constructor passes the matching handle and its arguments to the NamingException wrapper,
 * referred to by its full namespace from this nested namespace.
 */
namespace javax.naming.directory {
    using System;
    using Caffeine.Jni;
    
    
    public class InvalidSearchFilterException : javax.naming.NamingException {
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        static InvalidSearchFilterException() {
            clazz = JClass.ForName("javax/naming/directory/InvalidSearchFilterException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public InvalidSearchFilterException() : 
                base(ctor0, new object[0]) {
        }
        
        public InvalidSearchFilterException(java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        protected InvalidSearchFilterException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Adopts an existing Java object reference instead of constructing a new Java exception.
        /// </summary>
        public InvalidSearchFilterException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
