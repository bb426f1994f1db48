/*
 * Exposes a Java ScatteringByteChannel object as a .NET class, forwarding each read, close and
 * isOpen call to the matching Java method through handles looked up once when the type is first
 * used. The class has no constructor that creates a Java object; it only wraps a reference
 * obtained elsewhere through the JObject constructor.
 */
namespace java.nio.channels
{
    using global::System;
    using global::Caffeine.Jni;

    public sealed class ScatteringByteChannelJNIImpl : global::java.lang.Object, global::java.nio.channels.ScatteringByteChannel, global::java.nio.channels.ReadableByteChannel, global::java.nio.channels.Channel, global::java.io.Closeable, global::java.lang.AutoCloseable
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod read_mid0;
        private static readonly Caffeine.Jni.JMethod read_mid1;
        private static readonly Caffeine.Jni.JMethod read_mid2;
        private static readonly Caffeine.Jni.JMethod close_mid3;
        private static readonly Caffeine.Jni.JMethod isOpen_mid4;
        
        static ScatteringByteChannelJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/channels/ScatteringByteChannel");
            read_mid0 = clazz.GetMethod("read", "([Ljava/nio/ByteBuffer;II)J");
            read_mid1 = clazz.GetMethod("read", "([Ljava/nio/ByteBuffer;)J");
            read_mid2 = clazz.GetMethod("read", "(Ljava/nio/ByteBuffer;)I");
            close_mid3 = clazz.GetMethod("close", "()V");
            isOpen_mid4 = clazz.GetMethod("isOpen", "()Z");
        }
        
        public ScatteringByteChannelJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// Forwards to read(ByteBuffer[], int, int), passing the array, offset and length
        /// unchanged; no bounds check happens on the .NET side.
        /// </summary>
        public long read(global::java.nio.ByteBuffer[] arg0, int arg1, int arg2)
        {
            return read_mid0.CallLong(this, new object[]{arg0, arg1, arg2});
        }
        
        public long read(global::java.nio.ByteBuffer[] arg0)
        {
            return read_mid1.CallLong(this, new object[]{arg0});
        }
        
        public int read(global::java.nio.ByteBuffer arg0)
        {
            return read_mid2.CallInt(this, arg0);
        }
        
        public void close()
        {
            close_mid3.CallVoid(this);
        }
        
        public bool isOpen()
        {
            return isOpen_mid4.CallBoolean(this);
        }
    }
}
