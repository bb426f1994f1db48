/*
 * Proxy for the Java SQL timeout exception. The static constructor looks up the Java class and
 * eight of its constructors by JNI signature, once. Each C# constructor passes its arguments in an
 * object array to the matching handle through the base class, which creates the Java object. The
 * JObject constructor instead wraps an exception object that already exists in Java.
 */
using Caffeine.Jni;

namespace java.sql {
    public class SQLTimeoutException : SQLTransientException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JConstructor ctor5;
        private static readonly JConstructor ctor6;
        private static readonly JConstructor ctor7;

        /// <summary>
        /// Runs once, before the type is first used, and every public constructor below depends on
        /// these handles. The handle numbers do not follow the order of the C# constructors: for
        /// example, ctor4 is the no-argument one.
        /// </summary>
        static SQLTimeoutException() {
            clazz = JClass.ForName("java/sql/SQLTimeoutException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLTimeoutException(java.lang.Throwable arg0) : base(ctor0, new object[]{arg0}) {}

        public SQLTimeoutException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, new object[]{arg0, arg1}) {}

        public SQLTimeoutException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : base(ctor2, new object[]{arg0, arg1, arg2}) {}

        public SQLTimeoutException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : base(ctor3, new object[]{arg0, arg1, (object)arg2, arg3}) {}

        public SQLTimeoutException() : base(ctor4, new object[0]) {}

        public SQLTimeoutException(java.lang.String arg0) : base(ctor5, new object[]{arg0}) {}

        public SQLTimeoutException(java.lang.String arg0, java.lang.String arg1) : base(ctor6, new object[]{arg0, arg1}) {}

        public SQLTimeoutException(java.lang.String arg0, java.lang.String arg1, int arg2) : base(ctor7, new object[]{arg0, arg1, (object)arg2}) {}

        /// <summary>
        /// Lets a subclass create its own Java object by passing its own constructor handle and
        /// arguments instead of one of the eight resolved here.
        /// </summary>
        protected SQLTimeoutException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public SQLTimeoutException(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
