/*
 * Mirrors java/sql/SQLFeatureNotSupportedException, a subclass of SQLNonTransientException, with
 * eight public constructors. The static constructor resolves all eight constructor handles on this
 * class. Each overload passes its own handle and arguments to the protected
 * SQLNonTransientException constructor, so the handle that travels up the chain comes from this
 * class, not from the base.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{

    // ==================================================================
    // SQLFeatureNotSupportedException
    // ==================================================================
    public partial class SQLFeatureNotSupportedException : SQLNonTransientException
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

        static SQLFeatureNotSupportedException()
        {
            clazz = JClass.ForName("java/sql/SQLFeatureNotSupportedException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            // The "I" in this signature is a Java int, which is why the overload taking two
            // Strings, an int and a Throwable binds to ctor3.
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLFeatureNotSupportedException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public SQLFeatureNotSupportedException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        public SQLFeatureNotSupportedException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2)
        {
        }

        /// <summary>
        /// For example, (msg, state, 42, cause) selects ctor3 and sends the four values to the Java
        /// constructor in that order; dropping the cause selects ctor7 instead.
        /// </summary>
        public SQLFeatureNotSupportedException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3)
        {
        }

        /// <summary>
        /// The no-argument overload uses ctor4, the "()V" handle, not ctor0, because the numbers
        /// follow lookup order.
        /// </summary>
        public SQLFeatureNotSupportedException() : base(ctor4)
        {
        }

        public SQLFeatureNotSupportedException(java.lang.String arg0) : base(ctor5, arg0)
        {
        }

        public SQLFeatureNotSupportedException(java.lang.String arg0, java.lang.String arg1) : base(ctor6, arg0, arg1)
        {
        }

        public SQLFeatureNotSupportedException(java.lang.String arg0, java.lang.String arg1, int arg2) : base(ctor7, arg0, arg1, arg2)
        {
        }

        protected SQLFeatureNotSupportedException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing JObject, such as a returned Java exception, instead of creating one
        /// through a constructor handle.
        /// </summary>
        public SQLFeatureNotSupportedException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
