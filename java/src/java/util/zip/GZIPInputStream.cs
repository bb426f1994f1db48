/*
 * Wraps Java's GZIPInputStream so C# can read decompressed bytes from a wrapped InputStream. The
 * static constructor binds two constructors plus the close and read overrides, and all
 * decompression runs in the Java object.
 */
using Caffeine.Jni;
using java.io;
namespace java.util.zip
{
    public class GZIPInputStream : InflaterInputStream
    {
        private static readonly JClass clazz;
        /// <summary>
        /// Set here in C#, not read from the Java class, so it keeps this value whatever the loaded
        /// Java field holds.
        /// </summary>
        public static readonly int GZIP_MAGIC = 35615;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod close_mid0;
        private static readonly JMethod read_mid1;
        static GZIPInputStream()
        {
            clazz = JClass.ForName("java/util/zip/GZIPInputStream");
            ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;I)V");
            close_mid0 = clazz.GetMethod("close", "()V");
            read_mid1 = clazz.GetMethod("read", "([BII)I");
        }

        public GZIPInputStream(InputStream arg0) : base(ctor0, arg0)
        {
        }

        /// <summary>
        /// The int goes to the Java (InputStream, int) constructor, which takes it as the input
        /// buffer size.
        /// </summary>
        public GZIPInputStream(InputStream arg0, int arg1) : base(ctor1, arg0, arg1)
        {
        }

        protected GZIPInputStream(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public GZIPInputStream(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        public override void close()
        {
            close_mid0.CallVoid(this);
        }

        public override int read(byte[] arg0, int arg1, int arg2)
        {
            int res = read_mid1.CallInt(this, arg0, arg1, arg2);
            return res;
        }
    }
}
