/*
 * Wraps the Java class javax.security.auth.login.AccountNotFoundException in the same way as its
 * base wrapper, passing its own resolved constructors up rather than the base class's.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.security.auth.login
{
    public class AccountNotFoundException : AccountException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Runs before the first instance constructor, so ctor0 and ctor1 are set when they are
        /// passed to base; clazz must be assigned first because both lookups use it.
        /// </summary>
        static AccountNotFoundException()
        {
            clazz = JClass.ForName("javax/security/auth/login/AccountNotFoundException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public AccountNotFoundException() : base(ctor0) { }

        public AccountNotFoundException(java.lang.String arg0) : base(ctor1, arg0) { }

        protected AccountNotFoundException(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public AccountNotFoundException(JObject other) : base(other) { }

        public static JClass JClass { get { return clazz; } }
    }
}
