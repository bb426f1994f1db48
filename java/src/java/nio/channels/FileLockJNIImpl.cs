using Caffeine.Jni;


namespace java.nio.channels
{
    // A JNI implementation of java.nio.channels.FileLock
    public sealed class FileLockJNIImpl : FileLock
    {
        // Permit a java.nio.channels.FileLockJNIImpl instance to be cast to a J interface type.
        public FileLockJNIImpl(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/nio/channels/FileLock");

        /// <summary>
        /// The handles for the abstract methods are resolved again on the same class. JNI dispatch
        /// is virtual, so the runtime class's implementation is the one that runs.
        /// </summary>
        private static readonly JMethod release_mid4 = clazz.GetMethod("release", "()V");
        private static readonly JMethod isValid_mid6 = clazz.GetMethod("isValid", "()Z");

        // Link to Java public abstract void java.nio.channels.FileLock.release() throws java.io.IOException
        public override void release()
        {
            // A Java IOException from release comes back through the JNI call layer.
            release_mid4.CallVoid((JObject)this);

        }
        // Link to Java public abstract boolean java.nio.channels.FileLock.isValid()
        public override bool isValid()
        {
            bool retVal = isValid_mid6.CallBoolean((JObject)this);

            return retVal;
        }
    }
}
