/*
 * Sealed wrapper for Java objects typed as the java.nio.channels.InterruptibleChannel interface.
 * close and isOpen are resolved on the interface and called on the wrapped reference, which can
 * only be supplied through the JObject constructor.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.nio.channels
{
    public sealed class InterruptibleChannelJNIImpl : java.lang.Object, InterruptibleChannel, Channel,
        java.io.Closeable, java.lang.AutoCloseable
    {
        private static readonly JClass clazz;

        static InterruptibleChannelJNIImpl()
        {
            clazz = JClass.ForName("java/nio/channels/InterruptibleChannel");
            close_mid0 = clazz.GetMethod("close", "()V");
            isOpen_mid1 = clazz.GetMethod("isOpen", "()Z");
        }

        public InterruptibleChannelJNIImpl(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }

        public void close()
        {
            close_mid0.CallVoid(this);
        }

        private static readonly JMethod close_mid0;

        public bool isOpen()
        {
            // CallBoolean returns the Java boolean declared by the ()Z descriptor.
            var _ret = isOpen_mid1.CallBoolean(this);
            return _ret;
        }

        private static readonly JMethod isOpen_mid1;
    }
}
