/*
 * Serves as the abstract C# base for Java input streams reached through JNI. A static constructor
 * resolves the java/io/InputStream class and its method ids once. The virtual members forward
 * calls to those ids, so each subclass can override a member to use ids from its own Java class.
 * read() with no arguments stays abstract, so every concrete subclass must supply its own
 * single-byte read.
 */
namespace java.io
{
    /// <state>Code generated</state>
    public abstract class InputStream : java.lang.Object, Closeable, java.lang.AutoCloseable
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod close_mid0;
        private static readonly Caffeine.Jni.JMethod mark_mid1;
        private static readonly Caffeine.Jni.JMethod reset_mid2;
        private static readonly Caffeine.Jni.JMethod available_mid3;
        private static readonly Caffeine.Jni.JMethod read_mid4;
        private static readonly Caffeine.Jni.JMethod read_mid5;
        private static readonly Caffeine.Jni.JMethod read_mid6;
        private static readonly Caffeine.Jni.JMethod skip_mid7;
        private static readonly Caffeine.Jni.JMethod markSupported_mid8;

        /// <summary>
        /// The ids resolved here belong to java/io/InputStream itself; subclass overrides call ids
        /// looked up on their own class instead.
        /// </summary>
        static InputStream()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/InputStream");
            ctor0 = clazz.GetConstructor("()V");
            close_mid0 = clazz.GetMethod("close", "()V");
            mark_mid1 = clazz.GetMethod("mark", "(I)V");
            reset_mid2 = clazz.GetMethod("reset", "()V");
            available_mid3 = clazz.GetMethod("available", "()I");
            read_mid4 = clazz.GetMethod("read", "([B)I");
            read_mid5 = clazz.GetMethod("read", "([BII)I");
            read_mid6 = clazz.GetMethod("read", "()I");
            skip_mid7 = clazz.GetMethod("skip", "(J)J");
            markSupported_mid8 = clazz.GetMethod("markSupported", "()Z");
        }

        /// <summary>
        /// Passes an empty argument array to match the "()V" descriptor of ctor0.
        /// </summary>
        public InputStream() : base(ctor0, new object[0])
        {
        }

        protected InputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java object reference without calling a Java constructor.
        /// </summary>
        public InputStream(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Because this member is abstract, the C# type cannot be instantiated directly, even
        /// though its other members have JNI bodies.
        /// </summary>
        public abstract int read();

        public virtual void close()
        {
            close_mid0.CallVoid(this, new object[0]);
        }

        public virtual void mark(int arg0)
        {
            mark_mid1.CallVoid(this, new object[] { arg0 });
        }

        public virtual void reset()
        {
            reset_mid2.CallVoid(this, new object[0]);
        }

        public virtual int available()
        {
            int result = available_mid3.CallInt(this, new object[0]);

            return result;
        }

        public virtual int read(byte[] arg0)
        {
            int result = read_mid4.CallInt(this, new object[] { arg0 });

            return result;
        }

        public virtual int read(byte[] arg0, int arg1, int arg2)
        {
            // The count comes back as the Java int unchanged; under Java's InputStream contract,
            // -1 signals end of stream.
            int result = read_mid5.CallInt(this, new object[] { arg0, arg1, arg2 });

            return result;
        }

        public virtual long skip(long arg0)
        {
            // "J" in the "(J)J" descriptor is a Java long, matching the C# long passed in and
            // returned.
            long result = skip_mid7.CallLong(this, new object[] { arg0 });

            return result;
        }

        public virtual bool markSupported()
        {
            bool result = markSupported_mid8.CallBoolean(this, new object[0]);

            return result;
        }
    }
}
