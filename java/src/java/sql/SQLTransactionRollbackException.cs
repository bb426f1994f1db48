/*
 * Exposes java/sql/SQLTransactionRollbackException to C#. Each of eight constructors is tied to
 * one Java constructor descriptor that the static constructor resolves once. A protected form
 * serves subclasses, and another wraps an existing Java exception. The class adds no methods of
 * its own, so everything beyond construction comes from the SQLTransientException wrapper it
 * extends.
 */
using Caffeine.Jni;

namespace java.sql {

    
    public class SQLTransactionRollbackException : SQLTransientException {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JConstructor ctor1;
        
        
        private static readonly JConstructor ctor2;
        
        
        private static readonly JConstructor ctor3;
        
        
        private static readonly JConstructor ctor4;
        
        
        private static readonly JConstructor ctor5;
        
        
        private static readonly JConstructor ctor6;
        
        
        private static readonly JConstructor ctor7;
        
        
        /// <summary>
        /// The descriptors combine String, Throwable and "I" (a Java int) in eight shapes. The ctor
        /// indices here do not line up with those in SQLWarning, where the same shapes are numbered
        /// differently.
        /// </summary>
        static SQLTransactionRollbackException() {
            clazz = JClass.ForName("java/sql/SQLTransactionRollbackException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }
        
        /// <summary>
        /// The argument's static type decides between this overload and the other single-argument
        /// overloads.
        /// </summary>
        public SQLTransactionRollbackException(java.lang.Throwable arg0) : 
                base(ctor0, arg0) {
        }
        
        public SQLTransactionRollbackException(java.lang.String arg0, java.lang.Throwable arg1) : 
                base(ctor1, arg0, arg1) {
        }
        
        public SQLTransactionRollbackException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : 
                base(ctor2, arg0, arg1, arg2) {
        }
        
        /// <summary>
        /// The int travels as a Java int in third position, between the two strings and the cause.
        /// </summary>
        public SQLTransactionRollbackException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : 
                base(ctor3, arg0, arg1, arg2, arg3) {
        }
        
        public SQLTransactionRollbackException() : 
                base(ctor4) {
        }
        
        public SQLTransactionRollbackException(java.lang.String arg0) : 
                base(ctor5, arg0) {
        }
        
        public SQLTransactionRollbackException(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor6, arg0, arg1) {
        }
        
        public SQLTransactionRollbackException(java.lang.String arg0, java.lang.String arg1, int arg2) : 
                base(ctor7, arg0, arg1, arg2) {
        }
        
        /// <summary>
        /// Lets a subclass pass its own resolved constructor and arguments straight through to the
        /// base wrapper.
        /// </summary>
        protected SQLTransactionRollbackException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps a Java exception object that already exists instead of creating one.
        /// </summary>
        public SQLTransactionRollbackException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
