/*
 * Proxies Java's ClosedWatchServiceException and binds only its no-argument constructor
 * (descriptor ()V). The protected constructor serves subclasses, and the JObject constructor wraps
 * existing Java exception objects.
 */
using Caffeine.Jni;

namespace java.nio.file {
    public class ClosedWatchServiceException : java.lang.IllegalStateException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static ClosedWatchServiceException() {
            clazz = JClass.ForName("java/nio/file/ClosedWatchServiceException");
            ctor0 = clazz.GetConstructor("()V");
        }
        public ClosedWatchServiceException() : base(ctor0) {}
        protected ClosedWatchServiceException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public ClosedWatchServiceException(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
    }
}
