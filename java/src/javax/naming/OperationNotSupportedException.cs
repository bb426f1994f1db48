/*
 * Proxy for the Java exception class of the same path; the static constructor caches the
 * no-argument and String constructors, and each public constructor hands its cached handle and
 * arguments to the NamingException base.
 */
namespace javax.naming {
    using Caffeine.Jni;

    public class OperationNotSupportedException : NamingException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Gets the JNI type information for <see cref="OperationNotSupportedException"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public OperationNotSupportedException() : base(ctor0 ) { }

        public OperationNotSupportedException(java.lang.String arg0) : base(ctor1, arg0 ) { }

        /// <summary>
        /// Lets a subclass supply its own resolved Java constructor and arguments instead of ctor0
        /// or ctor1.
        /// </summary>
        protected OperationNotSupportedException(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public OperationNotSupportedException(JObject other) : base(other) { }

        static OperationNotSupportedException() {
            clazz = JClass.ForName(@"javax/naming/OperationNotSupportedException");
            ctor0 = clazz.GetConstructor(@"()V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
        }
    }
}
