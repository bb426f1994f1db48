/*
 * Exposes the Java naming exception of the same path, a NamingException subtype, to C#. The static
 * constructor resolves its no-argument and message constructors once. The chosen constructor and
 * its arguments are handed to the base constructor, and an existing Java reference can also be
 * adopted.
 */
namespace javax.naming {
    using Caffeine.Jni;
    using global::java.lang;
    public class NoInitialContextException : global::javax.naming.NamingException {
        static private readonly JClass clazz;
        static private readonly JConstructor ctor0;
        static private readonly JConstructor ctor1;
        static unsafe NoInitialContextException() {
            NoInitialContextException.clazz = JClass.ForName("javax/naming/NoInitialContextException");
            NoInitialContextException.ctor0 = clazz.GetConstructor("()V");
            NoInitialContextException.ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public NoInitialContextException() : base(NoInitialContextException.ctor0, new object[] {}) {
        }
        public NoInitialContextException(global::java.lang.String arg0) : base(NoInitialContextException.ctor1, new object[] {arg0}) {
        }
        /// <summary>
        /// Lets subclasses pass their own resolved constructor and arguments; the arguments must
        /// match that constructor's descriptor.
        /// </summary>
        protected NoInitialContextException(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public NoInitialContextException(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
