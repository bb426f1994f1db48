/*
 * Wraps Java's javax.security.auth.login.CredentialException, a LoginException subclass with no
 * methods of its own beyond construction. Its public constructors pass one of two cached Java
 * constructor handles, no-argument or message, to the LoginException protected constructor. Its
 * own protected constructor lets the not-found subclass send its handle up the same way.
 */
namespace javax.security.auth.login
{
    using global::System;
    
    
    public class CredentialException : global::javax.security.auth.login.LoginException {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        
        static CredentialException() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/login/CredentialException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public CredentialException() : 
                base(ctor0, new object[0]) {
        }
        
        public CredentialException(global::java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Forwards the caller's handle unchanged, so the subclass's constructor is the one used.
        /// </summary>
        protected CredentialException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public CredentialException(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
