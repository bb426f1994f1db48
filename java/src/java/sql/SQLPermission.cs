/*
 * Wraps Java's SQLPermission, a named BasicPermission. It resolves the class and its one- and
 * two-string constructors once and passes arguments straight to them.
 */
using global::Caffeine.Jni;

namespace java.sql {
    public sealed class SQLPermission : java.security.BasicPermission {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static SQLPermission() {
            clazz = JClass.ForName("java/sql/SQLPermission");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        }

        public SQLPermission(java.lang.String arg0) : base(ctor0, new object[]{arg0}) {
        }

        /// <summary>
        /// arg0 is the permission name and arg1 the actions string, following BasicPermission's
        /// name-and-actions constructor.
        /// </summary>
        public SQLPermission(java.lang.String arg0, java.lang.String arg1) : base(ctor1, new object[]{arg0, arg1}) {
        }

        protected SQLPermission(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public SQLPermission(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}
    }
}
