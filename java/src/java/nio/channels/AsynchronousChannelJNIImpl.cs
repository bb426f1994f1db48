using Caffeine.Jni;


namespace java.nio.channels
{
    // A JNI implementation of java.nio.channels.AsynchronousChannel
    public sealed class AsynchronousChannelJNIImpl : java.lang.Object,
        AsynchronousChannel
    {
        // Permit a java.nio.channels.AsynchronousChannelJNIImpl instance to be cast to a J type.
        public AsynchronousChannelJNIImpl(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/nio/channels/AsynchronousChannel");

        /// <summary>
        /// Only close and isOpen are bound, which is the whole AsynchronousChannel interface as
        /// wrapped here.
        /// </summary>
        private static readonly JMethod close_mid0 = clazz.GetMethod("close", "()V");
        private static readonly JMethod isOpen_mid1 = clazz.GetMethod("isOpen", "()Z");

        // Returns the java.nio.channels.AsynchronousChannel class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public abstract void java.nio.channels.AsynchronousChannel.close() throws java.io.IOException
        public void close()
        {
            // Close is forwarded directly to Java. This wrapper keeps no local open or closed
            // state, so isOpen always asks the Java object.
            close_mid0.CallVoid((JObject)this);

        }
        // Link to Java public abstract boolean java.nio.channels.AsynchronousChannel.isOpen()
        public bool isOpen()
        {
            bool retVal = isOpen_mid1.CallBoolean((JObject)this);

            return retVal;
        }
    }
}
