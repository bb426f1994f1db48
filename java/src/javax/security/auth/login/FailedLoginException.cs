/*
 * Exposes the Java FailedLoginException class to .NET. The static constructor resolves the class
 * and its no-argument and String constructors once. Each .NET constructor either builds a new Java
 * exception through one of them or wraps an existing Java object.
 */
using Caffeine.Jni;

namespace javax.security.auth.login {
    public class FailedLoginException : LoginException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static FailedLoginException() {
            clazz = JClass.ForName("javax/security/auth/login/FailedLoginException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public FailedLoginException() : base(ctor0) { }

        public FailedLoginException(java.lang.String arg0) : base(ctor1, arg0) { }
        protected FailedLoginException(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public FailedLoginException(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
