/*
 * Wraps the Java class javax.security.auth.login.AccountException, resolving its no-argument and
 * String constructors once in the static constructor and creating the Java exception through one
 * of them.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.security.auth.login
{
    public class AccountException : LoginException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static AccountException()
        {
            clazz = JClass.ForName("javax/security/auth/login/AccountException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public AccountException() : base(ctor0) { }

        public AccountException(java.lang.String arg0) : base(ctor1, arg0) { }

        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments up the chain, as
        /// AccountNotFoundException does.
        /// </summary>
        protected AccountException(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public AccountException(JObject other) : base(other) { }

        public static JClass JClass { get { return clazz; } }
    }
}
