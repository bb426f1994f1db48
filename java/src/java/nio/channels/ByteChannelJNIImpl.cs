/*
 * Wraps any Java object that implements java.nio.channels.ByteChannel so C# code can read from it,
 * write to it, close it and ask whether it is open, all through JNI. The static constructor
 * resolves the interface and four method handles. Each method passes the wrapped object as the
 * receiver and returns the Java result unchanged. read and write hand back the int count from the
 * Java call with no C#-side checks.
 */
namespace java.nio.channels
{

public sealed class ByteChannelJNIImpl : java.lang.Object, java.nio.channels.ByteChannel
{
    private static readonly Caffeine.Jni.JClass clazz;

    static ByteChannelJNIImpl()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/nio/channels/ByteChannel");
        read_mid0 = clazz.GetMethod("read", "(Ljava/nio/ByteBuffer;)I");
        close_mid1 = clazz.GetMethod("close", "()V");
        isOpen_mid2 = clazz.GetMethod("isOpen", "()Z");
        write_mid3 = clazz.GetMethod("write", "(Ljava/nio/ByteBuffer;)I");
    }

    public ByteChannelJNIImpl(Caffeine.Jni.JObject other)
        : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JMethod read_mid0;
        private static readonly Caffeine.Jni.JMethod close_mid1;
        private static readonly Caffeine.Jni.JMethod isOpen_mid2;
        private static readonly Caffeine.Jni.JMethod write_mid3;

        public int read(java.nio.ByteBuffer arg0)
        {
            Caffeine.Jni.JMethod m = read_mid0;
            ByteChannelJNIImpl t = this;
            int r;
            object[] a = new object[]{arg0};
            // The receiver is cast through java.lang.Object to the JNI object reference that
            // CallInt takes. The ByteBuffer is the single argument, matching
            // (Ljava/nio/ByteBuffer;)I.
            r = m.CallInt((Caffeine.Jni.JObject)(java.lang.Object)t, a);
            return r;
        }

        public void close()
        {
            // close has a V (void) descriptor, so CallVoid is used and nothing is returned.
            close_mid1.CallVoid((Caffeine.Jni.JObject)(java.lang.Object)this, new object[]{});
        }

        public bool isOpen()
        {
            bool r;
            // The descriptor ends in Z, so CallBoolean gives the Java boolean directly as a C#
            // bool.
            r = isOpen_mid2.CallBoolean((Caffeine.Jni.JObject)(java.lang.Object)this, new object[]{});
            return r;
        }

        public int write(java.nio.ByteBuffer arg0)
        {
            Caffeine.Jni.JMethod m = write_mid3;
            ByteChannelJNIImpl t = this;
            int r;
            object[] a = new object[]{arg0};
            r = m.CallInt((Caffeine.Jni.JObject)(java.lang.Object)t, a);
            return r;
        }
}

}
