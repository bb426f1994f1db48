/*
 * Wraps Java's CancellationException with its two constructors, one with no arguments and one
 * taking a message string. Each is resolved once by descriptor in the static constructor and
 * passed with its arguments to the IllegalStateException base, which creates the Java object.
 */
using Caffeine.Jni;

namespace java.util.concurrent
{
    public class CancellationException : java.lang.IllegalStateException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static CancellationException()
        {
            clazz = JClass.ForName("java/util/concurrent/CancellationException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public CancellationException() : base(ctor0) { }
        public CancellationException(java.lang.String arg0) : base(ctor1, arg0) { }
        protected CancellationException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public CancellationException(JObject other) : base(other) { }
    }
}
