/*
 * Wraps the JVM class java/sql/SQLInvalidAuthorizationSpecException so C# code can create and hold
 * instances of it. The static constructor resolves the class once and caches one constructor
 * handle per Java constructor, each picked by its JNI descriptor. Every public constructor then
 * hands its matching handle and its arguments, in Java parameter order, to the base class. A
 * separate constructor wraps an existing JVM object instead of creating a new one.
 */
namespace java.sql {
    using Caffeine.Jni;

    public class SQLInvalidAuthorizationSpecException : SQLNonTransientException {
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
        /// Runs once before first use of the type. Each descriptor lists the parameter types in
        /// order and ends in V for a void return, so ctor3 expects String, String, int, Throwable.
        /// </summary>
        static SQLInvalidAuthorizationSpecException() {
            clazz = JClass.ForName("java/sql/SQLInvalidAuthorizationSpecException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLInvalidAuthorizationSpecException(java.lang.Throwable arg0) : 
                base(ctor0, new object[]{arg0}) {
        }

        public SQLInvalidAuthorizationSpecException(java.lang.String arg0, java.lang.Throwable arg1) : 
                base(ctor1, new object[]{arg0, arg1}) {
        }

        public SQLInvalidAuthorizationSpecException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : 
                base(ctor2, new object[]{arg0, arg1, arg2}) {
        }

        /// <summary>
        /// The C# int fills the Java int (I) slot, so the argument order must match the descriptor
        /// of ctor3 exactly.
        /// </summary>
        public SQLInvalidAuthorizationSpecException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : 
                base(ctor3, new object[]{arg0, arg1, arg2, arg3}) {
        }

        public SQLInvalidAuthorizationSpecException() : 
                base(ctor4, new object[]{}) {
        }

        public SQLInvalidAuthorizationSpecException(java.lang.String arg0) : 
                base(ctor5, new object[]{arg0}) {
        }

        public SQLInvalidAuthorizationSpecException(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor6, new object[]{arg0, arg1}) {
        }

        public SQLInvalidAuthorizationSpecException(java.lang.String arg0, java.lang.String arg1, int arg2) : 
                base(ctor7, new object[]{arg0, arg1, arg2}) {
        }

        /// <summary>
        /// Lets subclasses supply their own constructor handle and arguments instead of one cached
        /// here.
        /// </summary>
        protected SQLInvalidAuthorizationSpecException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /// <summary>
        /// Wraps a JVM object that already exists; no Java constructor is called.
        /// </summary>
        public SQLInvalidAuthorizationSpecException(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
