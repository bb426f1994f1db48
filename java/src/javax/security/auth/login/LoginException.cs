/*
 * Wraps Java's javax.security.auth.login.LoginException on top of the GeneralSecurityException
 * wrapper. Its static constructor caches the class plus no-argument and message constructor
 * handles, and the public constructors pass the matching handle to the base. The protected
 * constructor is the route the credential exception wrappers use to reach the base with their own
 * handles.
 */
namespace javax.security.auth.login
{
    using global::System;
    
    
    public class LoginException : global::java.security.GeneralSecurityException {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        
        static LoginException() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/login/LoginException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        /// <summary>
        /// Uses the ()V constructor with an empty argument array.
        /// </summary>
        public LoginException() : 
                base(ctor0, new object[0]) {
        }
        
        public LoginException(global::java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        protected LoginException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public LoginException(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
