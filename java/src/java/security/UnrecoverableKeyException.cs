/*
 * Binds java.security.UnrecoverableKeyException through JNI. The static constructor resolves the
 * no-argument and String constructors once, and the public constructors pass them with their
 * arguments to the UnrecoverableEntryException base.
 */
using Caffeine.Jni;
using java.lang;

namespace java.security {
    public class UnrecoverableKeyException : UnrecoverableEntryException {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;

        static UnrecoverableKeyException() {
            clazz = JClass.ForName("java/security/UnrecoverableKeyException");

            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public UnrecoverableKeyException()
            : base(ctor0) { }
        public UnrecoverableKeyException(String/*!*/ arg0)
            : base(ctor1, arg0) { }

        protected UnrecoverableKeyException(JConstructor ctr, params object[] args)
            : base(ctr, args) {
        }

        /// <summary>
        /// Takes an existing Java object reference instead of choosing a constructor, for when the
        /// exception object already exists on the Java side.
        /// </summary>
        public UnrecoverableKeyException(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }
        
    }
}
