/*
 * Wraps the Java SQLTransientException. Eight constructor handles are looked up once, and each
 * public constructor pairs one handle with its arguments and passes both to the SQLException base.
 * The protected (JConstructor, params object[]) constructor forwards a handle it is given
 * unchanged, which is how SQLTransientConnectionException gets its own Java constructors run. The
 * JObject constructor wraps a reference that already exists.
 */
namespace java.sql
{
    using Caffeine.Jni;

    public class SQLTransientException : SQLException
    {
        static readonly JClass clazz = JClass.ForName("java/sql/SQLTransientException");
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
        static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
        static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
        static readonly JConstructor ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
        static readonly JConstructor ctor4 = clazz.GetConstructor("()V");
        static readonly JConstructor ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
        static readonly JConstructor ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        static readonly JConstructor ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");

        public SQLTransientException(global::java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }
        public SQLTransientException(global::java.lang.String arg0, global::java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }
        public SQLTransientException(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2)
        {
        }
        public SQLTransientException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2, global::java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3)
        {
        }
        public SQLTransientException() : base(ctor4)
        {
        }
        /// <summary>
        /// Two public constructors take a single reference-type argument, Throwable or String, so a
        /// bare null argument would be ambiguous and needs a cast to pick one.
        /// </summary>
        public SQLTransientException(global::java.lang.String arg0) : base(ctor5, arg0)
        {
        }
        public SQLTransientException(global::java.lang.String arg0, global::java.lang.String arg1) : base(ctor6, arg0, arg1)
        {
        }
        public SQLTransientException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2) : base(ctor7, arg0, arg1, arg2)
        {
        }
        /// <summary>
        /// A subclass calls this with its own handle; because the handle is passed straight on,
        /// none of this class's constructor handles is used in that case.
        /// </summary>
        protected SQLTransientException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public SQLTransientException(JObject other) : base(other)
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
