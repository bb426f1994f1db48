using Caffeine.Jni;


namespace java.nio.channels
{
    // A JNI implementation of java.nio.channels.FileLock
    public abstract class FileLock : java.lang.Object,
        java.lang.AutoCloseable
    {
        // Construct a protected java.nio.channels.FileLock instance.
        protected FileLock(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.nio.channels.FileLock instance to be cast to a J type.
        public FileLock(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/nio/channels/FileLock");

        /// <summary>
        /// The J descriptors return Java long values, 64 bits wide, the same as the .NET long.
        /// </summary>
        private static readonly JMethod size_mid0 = clazz.GetMethod("size", "()J");
        private static readonly JMethod position_mid1 = clazz.GetMethod("position", "()J");
        private static readonly JMethod close_mid2 = clazz.GetMethod("close", "()V");
        private static readonly JMethod channel_mid3 = clazz.GetMethod("channel", "()Ljava/nio/channels/FileChannel;");
        /// <summary>
        /// The handles for release and isValid are looked up here but not called in this class. Its
        /// methods for them are abstract, and FileLockJNIImpl supplies them.
        /// </summary>
        private static readonly JMethod release_mid4 = clazz.GetMethod("release", "()V");
        private static readonly JMethod isShared_mid5 = clazz.GetMethod("isShared", "()Z");
        private static readonly JMethod isValid_mid6 = clazz.GetMethod("isValid", "()Z");
        private static readonly JMethod acquiredBy_mid7 = clazz.GetMethod("acquiredBy", "()Ljava/nio/channels/Channel;");
        /// <summary>
        /// The two arguments are position and size, both Java longs matching the JJ in the
        /// descriptor.
        /// </summary>
        private static readonly JMethod overlaps_mid8 = clazz.GetMethod("overlaps", "(JJ)Z");
        private static readonly JMethod toString_mid9 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        // Returns the java.nio.channels.FileLock class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public final long java.nio.channels.FileLock.size()
        public long size()
        {
            long retVal = size_mid0.CallLong((JObject)this);

            return retVal;
        }
        // Link to Java public final long java.nio.channels.FileLock.position()
        public long position()
        {
            long retVal = position_mid1.CallLong((JObject)this);

            return retVal;
        }
        // Link to Java public void java.nio.channels.FileLock.close() throws java.io.IOException
        public void close()
        {
            close_mid2.CallVoid((JObject)this);

        }
        // Link to Java public final java.nio.channels.FileChannel java.nio.channels.FileLock.channel()
        public java.nio.channels.FileChannel channel()
        {
            // The result is wrapped as FileChannelJNIImpl, the concrete wrapper for the channel
            // that holds the lock.
            java.nio.channels.FileChannel objRetVal = new FileChannelJNIImpl(channel_mid3.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public abstract void java.nio.channels.FileLock.release() throws java.io.IOException
        public abstract void release();
        // Link to Java public final boolean java.nio.channels.FileLock.isShared()
        public bool isShared()
        {
            bool retVal = isShared_mid5.CallBoolean((JObject)this);

            return retVal;
        }
        // Link to Java public abstract boolean java.nio.channels.FileLock.isValid()
        public abstract bool isValid();
        // Link to Java public java.nio.channels.Channel java.nio.channels.FileLock.acquiredBy()
        public virtual java.nio.channels.Channel acquiredBy()
        {
            // The result is wrapped as ChannelJNIImpl, because only the Channel interface type is
            // known here.
            java.nio.channels.Channel objRetVal = new ChannelJNIImpl(acquiredBy_mid7.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public final boolean java.nio.channels.FileLock.overlaps(long,long)
        public bool overlaps(long arg0, long arg1)
        {
            
            bool retVal = overlaps_mid8.CallBoolean((JObject)this, arg0, arg1);

            return retVal;
        }
        // Link to Java public final java.lang.String java.nio.channels.FileLock.toString()
        public sealed override java.lang.String toString()
        {
            // The method is sealed because the Java method is final, so subclasses cannot change
            // the text.
            java.lang.String objRetVal = new java.lang.String(toString_mid9.CallObject((JObject)this));

            return objRetVal;
        }
    }
}
