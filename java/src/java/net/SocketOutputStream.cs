/*
 * Proxy for a Java socket output stream that resolves the Java class and its write and close
 * method handles once in the static constructor. Each override forwards its arguments unchanged to
 * the matching Java method on the wrapped object.
 */
using System;
using Caffeine.Jni;

namespace java.net
{
    internal class SocketOutputStream
        : java.io.FileOutputStream
    {
        private static readonly JClass clazz;
        private static readonly JMethod write_mid0;
        private static readonly JMethod write_mid1;
        private static readonly JMethod write_mid2;
        private static readonly JMethod close_mid3;
        private static readonly JMethod getChannel_mid4;
        static SocketOutputStream()
        {
            clazz = JClass.ForName("java/net/SocketOutputStream");
            write_mid0 = clazz.GetMethod("write", "([B)V");
            write_mid1 = clazz.GetMethod("write", "([BII)V");
            write_mid2 = clazz.GetMethod("write", "(I)V");
            close_mid3 = clazz.GetMethod("close", "()V");
            getChannel_mid4 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/FileChannel;");
        }

        /// <summary>
        /// Lets subclasses create a new Java object through a chosen constructor handle and
        /// argument list.
        /// </summary>
        protected SocketOutputStream(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public SocketOutputStream(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }


        public override void write(System.Byte[] arg0)
        {
            write_mid0.CallVoid(this, new object[] {arg0});
        }
        /// <summary>
        /// No range check happens here; the offset and length go to Java exactly as given.
        /// </summary>
        public override void write(System.Byte[] arg0, System.Int32 arg1, System.Int32 arg2)
        {
            write_mid1.CallVoid(this, new object[] {arg0,arg1,arg2});
        }
        /// <summary>
        /// Takes an int, but per the Java OutputStream contract only its low eight bits are
        /// written.
        /// </summary>
        public override void write(System.Int32 arg0)
        {
            write_mid2.CallVoid(this, new object[] {arg0});
        }
        public override void close()
        {
            close_mid3.CallVoid(this);
        }
    }
}
