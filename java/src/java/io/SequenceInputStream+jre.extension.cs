/*
 * Wraps java/io/SequenceInputStream as an InputStream whose Java object is built either from an
 * Enumeration or from two InputStreams. The static constructor resolves the class, both
 * constructors and the method handles once. Each override forwards to its handle on this wrapper.
 * Unlike the Reader wrappers, the read overloads work on byte arrays, as the [B in their
 * descriptor shows.
 */
using Caffeine.Jni;
using java.util;

namespace java.io
{
    public class SequenceInputStream : InputStream  // SequenceInputStream extends InputStream
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod close_mid0;
        private static readonly JMethod available_mid1;
        private static readonly JMethod read_mid2;
        private static readonly JMethod read_mid3;

        static SequenceInputStream()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/SequenceInputStream");
            // The Enumeration parameter type comes from the java.util wrapper namespace imported
            // above.
            ctor0 = clazz.GetConstructor("(Ljava/util/Enumeration;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/io/InputStream;)V");
            close_mid0 = clazz.GetMethod("close", "()V");
            available_mid1 = clazz.GetMethod("available", "()I");
            read_mid2 = clazz.GetMethod("read", "([BII)I");
            read_mid3 = clazz.GetMethod("read", "()I");
        }

        /// <summary>
        /// Passes the Enumeration as the single element of the argument array for ctor0.
        /// </summary>
        public SequenceInputStream(Enumeration arg0) : base(ctor0, new object[] { arg0 })
        {
        }

        /// <summary>
        /// The two streams go in the order given, matching
        /// (Ljava/io/InputStream;Ljava/io/InputStream;)V.
        /// </summary>
        public SequenceInputStream(InputStream arg0, InputStream arg1) : base(ctor1, new object[] { arg0, arg1 })
        {
        }

        protected SequenceInputStream(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public SequenceInputStream(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        override public void close()
        {
            close_mid0.CallVoid(this);
        }

        override public int available()
        {
            return available_mid1.CallInt(this);
        }

        /// <summary>
        /// ([BII)I: a byte array, two ints and an int result.
        /// </summary>
        override public int read(byte[] arg0, int arg1, int arg2)
        {
            return read_mid2.CallInt(this, arg0, arg1, arg2);
        }

        override public int read()
        {
            return read_mid3.CallInt(this);
        }
    }
}
