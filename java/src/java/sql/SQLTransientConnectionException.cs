/*
 * Wraps the Java SQLTransientConnectionException for C#, with one public constructor for each of
 * the eight Java constructors it looks up. Each public constructor passes its handle and arguments
 * to SQLTransientException's protected constructor, which forwards them unchanged, so the Java
 * constructor that runs belongs to this class. The JObject constructor instead wraps an existing
 * reference and takes no handle.
 */
namespace java.sql
{
    using Caffeine.Jni;

    public class SQLTransientConnectionException : SQLTransientException
    {
        static readonly JClass clazz = JClass.ForName("java/sql/SQLTransientConnectionException");
        /// <summary>
        /// Handle numbering follows lookup order, not argument count: ctor0 takes a Throwable,
        /// while the parameterless constructor is ctor4.
        /// </summary>
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
        static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
        static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
        static readonly JConstructor ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
        static readonly JConstructor ctor4 = clazz.GetConstructor("()V");
        static readonly JConstructor ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
        static readonly JConstructor ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        static readonly JConstructor ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");

        public SQLTransientConnectionException(global::java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }
        public SQLTransientConnectionException(global::java.lang.String arg0, global::java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }
        public SQLTransientConnectionException(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2)
        {
        }
        public SQLTransientConnectionException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2, global::java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3)
        {
        }
        public SQLTransientConnectionException() : base(ctor4)
        {
        }
        public SQLTransientConnectionException(global::java.lang.String arg0) : base(ctor5, arg0)
        {
        }
        public SQLTransientConnectionException(global::java.lang.String arg0, global::java.lang.String arg1) : base(ctor6, arg0, arg1)
        {
        }
        public SQLTransientConnectionException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2) : base(ctor7, arg0, arg1, arg2)
        {
        }
        protected SQLTransientConnectionException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public SQLTransientConnectionException(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
