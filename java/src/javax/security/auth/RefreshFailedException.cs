/*
 * Proxy for javax/security/auth/RefreshFailedException extending the java.lang.Exception proxy;
 * its constructors either create a new Java instance through the cached no-argument or String
 * constructor, or wrap an existing JObject reference.
 */
namespace javax.security.auth {
    using Caffeine.Jni;

    public class RefreshFailedException : java.lang.Exception {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Gets the JNI type information for <see cref="RefreshFailedException"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public RefreshFailedException() : base(ctor0 ) { }

        public RefreshFailedException(java.lang.String arg0) : base(ctor1, arg0 ) { }

        protected RefreshFailedException(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public RefreshFailedException(JObject other) : base(other) { }

        /// <summary>
        /// Runs once before the type's first use, so every constructor sees ctor0 and ctor1 already
        /// set.
        /// </summary>
        static RefreshFailedException() {
            clazz = JClass.ForName(@"javax/security/auth/RefreshFailedException");
            ctor0 = clazz.GetConstructor(@"()V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
        }
    }
}
