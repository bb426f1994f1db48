/*
 * Wraps the JVM class java/sql/SQLDataException so C# code can create it through any of its eight
 * Java constructors. Each public constructor passes one of the cached constructor handles and its
 * arguments to the base class, boxing int values to object. The handles are set by the static
 * constructor in the partial class, which runs before the first instance is made.
 */
using System;
using Caffeine.Jni;

namespace java.sql
{
    public partial class SQLDataException : SQLNonTransientException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0, ctor1, ctor2, ctor3, ctor4, ctor5, ctor6, ctor7;

        public SQLDataException(java.lang.Throwable arg0): base(ctor0, arg0) {}
        public SQLDataException(java.lang.String arg0, java.lang.Throwable arg1): base(ctor1, arg0, arg1) {}
        public SQLDataException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2): base(ctor2, arg0, arg1, arg2) {}
        public SQLDataException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3): base(ctor3, arg0, arg1, (object)arg2, arg3) {}
        public SQLDataException(): base(ctor4) {}
        public SQLDataException(java.lang.String arg0): base(ctor5, arg0) {}
        public SQLDataException(java.lang.String arg0, java.lang.String arg1): base(ctor6, arg0, arg1) {}
        public SQLDataException(java.lang.String arg0, java.lang.String arg1, int arg2): base(ctor7, arg0, arg1, (object)arg2) {}

        /// <summary>
        /// Lets a subclass supply its own constructor handle and arguments while reusing the base
        /// class's construction.
        /// </summary>
        protected SQLDataException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps an existing Java object reference instead of constructing a new Java exception.
        /// </summary>
        public SQLDataException(JObject other) : base(other) {}

        public static JClass JClass => clazz;
    }
}
