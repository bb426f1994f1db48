/*
 * Wraps Java's javax.security.auth.login.CredentialNotFoundException. The static constructor
 * caches the class and its no-argument and message constructors. The public constructors pass
 * those handles through CredentialException and LoginException unchanged, so this class's handle
 * is the one that reaches the base.
 */
namespace javax.security.auth.login
{
    using global::System;
    
    
    public class CredentialNotFoundException : global::javax.security.auth.login.CredentialException {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        
        static CredentialNotFoundException() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/login/CredentialNotFoundException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public CredentialNotFoundException() : 
                base(ctor0, new object[0]) {
        }
        
        /// <summary>
        /// The message is the only argument and fills the single slot of the (Ljava/lang/String;)V
        /// descriptor.
        /// </summary>
        public CredentialNotFoundException(global::java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        protected CredentialNotFoundException(global::Caffeine.Jni.JConstructor ctr, 
                params object[] args) : 
                base(ctr, args) {
        }
        
        public CredentialNotFoundException(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
