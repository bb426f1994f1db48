/*
 * Provides a concrete JNI wrapper over Java's StringBufferInputStream, built from a Java string.
 * It overrides reset, available, skip and both read forms with ids resolved on its own Java class.
 * mark, markSupported, close and the single-array read fall through to the ids held by
 * InputStream.
 */
namespace java.io
{
    /// <state>Code generated</state>
    public class StringBufferInputStream : InputStream
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod reset_mid0;
        private static readonly Caffeine.Jni.JMethod available_mid1;
        private static readonly Caffeine.Jni.JMethod read_mid2;
        private static readonly Caffeine.Jni.JMethod read_mid3;
        private static readonly Caffeine.Jni.JMethod skip_mid4;

        /// <summary>
        /// Lookups run on java/io/StringBufferInputStream, so the overriding members call this
        /// class's ids rather than those resolved in InputStream.
        /// </summary>
        static StringBufferInputStream()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/StringBufferInputStream");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            reset_mid0 = clazz.GetMethod("reset", "()V");
            available_mid1 = clazz.GetMethod("available", "()I");
            read_mid2 = clazz.GetMethod("read", "([BII)I");
            read_mid3 = clazz.GetMethod("read", "()I");
            skip_mid4 = clazz.GetMethod("skip", "(J)J");
        }

        /// <summary>
        /// Takes a java.lang.String wrapper, which fills the one string slot in ctor0's descriptor.
        /// </summary>
        public StringBufferInputStream(java.lang.String arg0) : base(ctor0, new object[] { arg0 })
        {
        }

        protected StringBufferInputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public StringBufferInputStream(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public override void reset()
        {
            reset_mid0.CallVoid(this, new object[0]);
        }

        public override int available()
        {
            int result = available_mid1.CallInt(this, new object[0]);

            return result;
        }

        public override int read(byte[] arg0, int arg1, int arg2)
        {
            int result = read_mid2.CallInt(this, new object[] { arg0, arg1, arg2 });

            return result;
        }

        public override int read()
        {
            // Supplies the single-byte read that InputStream leaves abstract, returning the Java
            // int as is.
            int result = read_mid3.CallInt(this, new object[0]);

            return result;
        }

        public override long skip(long arg0)
        {
            // The long passes through unchanged, matching the "(J)J" descriptor.
            long result = skip_mid4.CallLong(this, new object[] { arg0 });

            return result;
        }
    }
}
