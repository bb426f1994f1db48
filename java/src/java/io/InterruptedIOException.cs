/*
 * Wraps Java's InterruptedIOException for use through JNI. Its class and two constructors are
 * resolved once in the static constructor, and arguments pass through to the IOException base.
 */
using java.lang;

namespace java.io
{
    /// <state>Code generated</state>
    public class InterruptedIOException : IOException
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;

        static InterruptedIOException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/InterruptedIOException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public InterruptedIOException() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// The string fills the single "Ljava/lang/String;" slot of ctor1, while the no-argument
        /// form uses ctor0 with an empty array.
        /// </summary>
        public InterruptedIOException(java.lang.String arg0) : base(ctor1, new object[] { arg0 })
        {
        }

        protected InterruptedIOException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public InterruptedIOException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }
    }
}
