/*
 * Exposes java/sql/SQLNonTransientException under SQLException, and is the base on which
 * SQLFeatureNotSupportedException and SQLIntegrityConstraintViolationException build. Its static
 * constructor resolves eight constructor handles, and each public overload hands the matching one
 * to the SQLException base. The subclasses do not use these handles; they come in through the
 * protected constructor with their own.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{

    // ==================================================================
    // SQLNonTransientException
    // ==================================================================
    public partial class SQLNonTransientException : SQLException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JConstructor ctor5;
        private static readonly JConstructor ctor6;
        private static readonly JConstructor ctor7;

        static SQLNonTransientException()
        {
            // The handle fields are private, so subclasses cannot reuse ctor0 to ctor7 and must
            // look up their own on their own class, as both subclasses here do.
            clazz = JClass.ForName("java/sql/SQLNonTransientException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLNonTransientException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public SQLNonTransientException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        public SQLNonTransientException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2)
        {
        }

        /// <summary>
        /// For example, ("msg", "state", 7, cause) resolves to this overload and ctor3, whose
        /// signature takes the two Strings, then the int, then the Throwable.
        /// </summary>
        public SQLNonTransientException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3)
        {
        }

        public SQLNonTransientException() : base(ctor4)
        {
        }

        public SQLNonTransientException(java.lang.String arg0) : base(ctor5, arg0)
        {
        }

        public SQLNonTransientException(java.lang.String arg0, java.lang.String arg1) : base(ctor6, arg0, arg1)
        {
        }

        public SQLNonTransientException(java.lang.String arg0, java.lang.String arg1, int arg2) : base(ctor7, arg0, arg1, arg2)
        {
        }

        /// <summary>
        /// Both subclasses here reach this constructor from their public overloads, because their
        /// base calls pass a JConstructor first.
        /// </summary>
        protected SQLNonTransientException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public SQLNonTransientException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
