/*
 * Exposes java/security/SignatureException to C#, with one C# constructor for each of the four
 * Java constructors resolved at type initialization. Further forms serve subclasses and wrap an
 * existing Java exception.
 */
using Caffeine.Jni;

namespace java.security {

    
    public class SignatureException : GeneralSecurityException {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JConstructor ctor1;
        
        
        private static readonly JConstructor ctor2;
        
        
        private static readonly JConstructor ctor3;
        
        
        /// <summary>
        /// The indices ctor0 to ctor3 apply only within this class. Each public constructor below
        /// pairs with the descriptor that has the same parameter list.
        /// </summary>
        static SignatureException() {
            clazz = JClass.ForName("java/security/SignatureException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }
        
        /// <summary>
        /// C# picks among the single-argument overloads by the argument's static type, so that
        /// static type decides which Java constructor runs.
        /// </summary>
        public SignatureException(java.lang.Throwable arg0) : 
                base(ctor0, arg0) {
        }
        
        public SignatureException(java.lang.String arg0, java.lang.Throwable arg1) : 
                base(ctor1, arg0, arg1) {
        }
        
        public SignatureException(java.lang.String arg0) : 
                base(ctor2, arg0) {
        }
        
        public SignatureException() : 
                base(ctor3) {
        }
        
        protected SignatureException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public SignatureException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
