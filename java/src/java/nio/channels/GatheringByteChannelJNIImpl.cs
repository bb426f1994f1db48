/*
 * Concrete proxy that implements the gathering channel interface over a Java channel reference
 * received through JNI. Handles are resolved against the Java interface type, so each call
 * dispatches to the wrapped object's real class. The array writes return a 64-bit byte count
 * through CallLong, and the single-buffer write returns a 32-bit count.
 */
using System;
using Caffeine.Jni;

namespace java.nio.channels
{
    public sealed class GatheringByteChannelJNIImpl :
        java.lang.Object, GatheringByteChannel
    {
        private static readonly JClass clazz;
        private static readonly JMethod write_mid0;
        private static readonly JMethod write_mid1;
        private static readonly JMethod write_mid2;
        private static readonly JMethod close_mid3;
        private static readonly JMethod isOpen_mid4;
        static GatheringByteChannelJNIImpl()
        {
            clazz = JClass.ForName("java/nio/channels/GatheringByteChannel");
            write_mid0 = clazz.GetMethod("write", "([Ljava/nio/ByteBuffer;II)J");
            write_mid1 = clazz.GetMethod("write", "([Ljava/nio/ByteBuffer;)J");
            write_mid2 = clazz.GetMethod("write", "(Ljava/nio/ByteBuffer;)I");
            close_mid3 = clazz.GetMethod("close", "()V");
            isOpen_mid4 = clazz.GetMethod("isOpen", "()Z");
        }

        public GatheringByteChannelJNIImpl(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }




        /// <summary>
        /// Writes from the buffers starting at index arg1 and covering arg2 of them. For example, 2
        /// and 3 use buffers 2, 3 and 4.
        /// </summary>
        public System.Int64 write(ByteBuffer[] arg0, System.Int32 arg1, System.Int32 arg2)
        {
            return write_mid0.CallLong(this, new object[] {arg0,arg1,arg2});
        }
        public System.Int64 write(ByteBuffer[] arg0)
        {
            return write_mid1.CallLong(this, new object[] {arg0});
        }
        public System.Int32 write(ByteBuffer arg0)
        {
            return write_mid2.CallInt(this, new object[] {arg0});
        }
        /// <summary>
        /// After close, isOpen on the same wrapped channel reports false.
        /// </summary>
        public void close()
        {
            close_mid3.CallVoid(this);
        }
        public System.Boolean isOpen()
        {
            return isOpen_mid4.CallBoolean(this);
        }
    }
}
