/*
 * Wraps Java's java.nio.file.ClosedDirectoryStreamException, extending the IllegalStateException
 * proxy. Only a no-argument Java constructor is resolved. The public constructor passes this
 * class's own handle up the chain rather than one belonging to the base class.
 */
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio.file {
    public class ClosedDirectoryStreamException: java.lang.IllegalStateException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static ClosedDirectoryStreamException() {
            clazz = JClass.ForName("java/nio/file/ClosedDirectoryStreamException");
            ctor0 = clazz.GetConstructor("()V");
        }
        public ClosedDirectoryStreamException(): base(ctor0) {}
        protected ClosedDirectoryStreamException(JConstructor ctr, params object[] args): base(ctr, args) {}
        public ClosedDirectoryStreamException(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
