/*
 * Gives C# access to java/security/UnrecoverableEntryException under GeneralSecurityException. The
 * static constructor resolves the class and two constructors, one with no argument and one with a
 * String message, and each public overload passes the matching handle to the base.
 */
using System;
using Caffeine.Jni;
namespace java.security
{

    // ==================================================================
    // UnrecoverableEntryException
    // ==================================================================
    public partial class UnrecoverableEntryException : GeneralSecurityException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static UnrecoverableEntryException()
        {
            clazz = JClass.ForName("java/security/UnrecoverableEntryException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public UnrecoverableEntryException() : base(ctor0)
        {
        }

        public UnrecoverableEntryException(java.lang.String arg0) : base(ctor1, arg0)
        {
        }

        /// <summary>
        /// Lets a subclass hand its own constructor handle and arguments up the chain in place of
        /// ctor0 or ctor1.
        /// </summary>
        protected UnrecoverableEntryException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public UnrecoverableEntryException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
