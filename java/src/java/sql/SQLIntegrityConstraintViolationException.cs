/*
 * Gives C# access to java/sql/SQLIntegrityConstraintViolationException, another subclass of
 * SQLNonTransientException with the same eight constructor shapes as
 * SQLFeatureNotSupportedException. Its static constructor resolves the eight handles on its own
 * class in a fixed order, ctor0 through ctor7. Each public overload forwards its handle and
 * arguments to the protected base constructor, so this class's handle, not a base one, travels up
 * the chain.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{

    // ==================================================================
    // SQLIntegrityConstraintViolationException
    // ==================================================================
    public partial class SQLIntegrityConstraintViolationException : SQLNonTransientException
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

        static SQLIntegrityConstraintViolationException()
        {
            // The class must be resolved before the constructor lookups, because each of them is
            // made on clazz.
            clazz = JClass.ForName("java/sql/SQLIntegrityConstraintViolationException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLIntegrityConstraintViolationException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public SQLIntegrityConstraintViolationException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        /// <summary>
        /// Two Strings and a Throwable bind to ctor2, which differs from ctor3 only by the int "I"
        /// that ctor3 has before the Throwable.
        /// </summary>
        public SQLIntegrityConstraintViolationException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2)
        {
        }

        public SQLIntegrityConstraintViolationException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3)
        {
        }

        public SQLIntegrityConstraintViolationException() : base(ctor4)
        {
        }

        /// <summary>
        /// A single String selects ctor5, while a single Throwable selects ctor0, so a message and
        /// a cause reach different Java constructors.
        /// </summary>
        public SQLIntegrityConstraintViolationException(java.lang.String arg0) : base(ctor5, arg0)
        {
        }

        public SQLIntegrityConstraintViolationException(java.lang.String arg0, java.lang.String arg1) : base(ctor6, arg0, arg1)
        {
        }

        public SQLIntegrityConstraintViolationException(java.lang.String arg0, java.lang.String arg1, int arg2) : base(ctor7, arg0, arg1, arg2)
        {
        }

        /// <summary>
        /// Lets a subclass pass its own handle and arguments on to SQLNonTransientException
        /// unchanged.
        /// </summary>
        protected SQLIntegrityConstraintViolationException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public SQLIntegrityConstraintViolationException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
