/*
 * Binds java.sql.SQLNonTransientConnectionException through JNI. The static constructor resolves
 * eight Java constructors by descriptor. Each public C# constructor forwards its arguments in
 * declared order, through the SQLNonTransientException base, to the constructor whose descriptor
 * matches them. One further constructor wraps an existing Java exception reference instead.
 */
using Caffeine.Jni;
using java.lang;

namespace java.sql {
    public class SQLNonTransientConnectionException : SQLNonTransientException {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;
        static readonly JConstructor ctor4;
        static readonly JConstructor ctor5;
        static readonly JConstructor ctor6;
        static readonly JConstructor ctor7;

        static SQLNonTransientConnectionException() {
            clazz = JClass.ForName("java/sql/SQLNonTransientConnectionException");

            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLNonTransientConnectionException(Throwable arg0)
            : base(ctor0, arg0) { }
        public SQLNonTransientConnectionException(String/*!*/ arg0, Throwable arg1)
            : base(ctor1, arg0, arg1) { }
        public SQLNonTransientConnectionException(String/*!*/ arg0, String/*!*/ arg1, Throwable arg2)
            : base(ctor2, arg0, arg1, arg2) { }
        /// <summary>
        /// This is the widest overload: reason, SQLState, vendor code and cause go in that order to
        /// ctor3. The arguments are passed positionally, so their order must stay as the descriptor
        /// lists it.
        /// </summary>
        public SQLNonTransientConnectionException(String/*!*/ arg0, String/*!*/ arg1, int arg2, Throwable arg3)
            : base(ctor3, arg0, arg1, arg2, arg3) { }
        /// <summary>
        /// The no-argument overload maps to ctor4, whose descriptor is ()V, so only the constructor
        /// ID reaches the base.
        /// </summary>
        public SQLNonTransientConnectionException()
            : base(ctor4) { }
        public SQLNonTransientConnectionException(String/*!*/ arg0)
            : base(ctor5, arg0) { }
        public SQLNonTransientConnectionException(String/*!*/ arg0, String/*!*/ arg1)
            : base(ctor6, arg0, arg1) { }
        public SQLNonTransientConnectionException(String/*!*/ arg0, String/*!*/ arg1, int arg2)
            : base(ctor7, arg0, arg1, arg2) { }

        protected SQLNonTransientConnectionException(JConstructor ctr, params object[] args)
            : base(ctr, args) {
        }

        public SQLNonTransientConnectionException(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }
        
    }
}
