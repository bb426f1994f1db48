/*
 * Wraps javax.naming.ContextNotEmptyException through JNI. The class and its String and
 * no-argument constructor handles are resolved once in the static constructor. Each public
 * constructor hands its handle and arguments to the NamingException base wrapper.
 */
namespace javax.naming {
    using System;
    using Caffeine.Jni;
    
    
    public class ContextNotEmptyException : NamingException {
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        static ContextNotEmptyException() {
            clazz = JClass.ForName("javax/naming/ContextNotEmptyException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        
        public ContextNotEmptyException(java.lang.String arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        public ContextNotEmptyException() : 
                base(ctor1, new object[0]) {
        }
        
        protected ContextNotEmptyException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Adopts an existing Java object reference rather than creating a new exception.
        /// </summary>
        public ContextNotEmptyException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
