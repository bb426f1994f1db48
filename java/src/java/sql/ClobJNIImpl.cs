using java.io;
using Caffeine.Jni;

namespace java.sql
{
    /// <summary>
    /// Sealed wrapper used wherever a Java call returns something typed only as the Clob interface.
    /// </summary>
    public sealed class ClobJNIImpl : java.lang.Object, Clob
    {

        static ClobJNIImpl()
        {
            // Method handles are resolved on the interface, so they work for whatever class the
            // wrapped Java object has.
            clazz = Caffeine.Jni.JClass.ForName("java/sql/Clob");
            length_mid0 = clazz.GetMethod("length", "()J");
            position_mid1 = clazz.GetMethod("position", "(Ljava/sql/Clob;J)J");
            position_mid2 = clazz.GetMethod("position", "(Ljava/lang/String;J)J");
            truncate_mid3 = clazz.GetMethod("truncate", "(J)V");
            getCharacterStream_mid4 = clazz.GetMethod("getCharacterStream", "(JJ)Ljava/io/Reader;");
            getCharacterStream_mid5 = clazz.GetMethod("getCharacterStream", "()Ljava/io/Reader;");
            setCharacterStream_mid6 = clazz.GetMethod("setCharacterStream", "(J)Ljava/io/Writer;");
            free_mid7 = clazz.GetMethod("free", "()V");
            getAsciiStream_mid8 = clazz.GetMethod("getAsciiStream", "()Ljava/io/InputStream;");
            setAsciiStream_mid9 = clazz.GetMethod("setAsciiStream", "(J)Ljava/io/OutputStream;");
            setString_mid10 = clazz.GetMethod("setString", "(JLjava/lang/String;)I");
            setString_mid11 = clazz.GetMethod("setString", "(JLjava/lang/String;II)I");
            getSubString_mid12 = clazz.GetMethod("getSubString", "(JI)Ljava/lang/String;");
        }

        /// <summary>
        /// Only constructor: it adopts an existing Java reference, since an interface cannot be
        /// instantiated.
        /// </summary>
        public ClobJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
       
        }

        public static Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        private static readonly Caffeine.Jni.JClass clazz;

        private static readonly Caffeine.Jni.JMethod length_mid0;
        public long length()
        {
            long __return = length_mid0.CallLong(this);
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod position_mid1;
        /// <summary>
        /// Two overloads share the name position. The descriptors (Ljava/sql/Clob;J)J and
        /// (Ljava/lang/String;J)J select which Java method runs; both take a long start offset and
        /// return a long.
        /// </summary>
        public long position(java.sql.Clob arg0, long arg1)
        {
            long __return = position_mid1.CallLong(this, arg0, arg1);
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod position_mid2;
        public long position(java.lang.String arg0, long arg1)
        {
            long __return = position_mid2.CallLong(this, arg0, arg1);
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod truncate_mid3;
        public void truncate(long arg0)
        {
            truncate_mid3.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod getCharacterStream_mid4;
        /// <summary>
        /// Both longs go through unchanged, with no range check on this side. Java's Clob rules,
        /// where positions count from 1, decide what is valid.
        /// </summary>
        public java.io.Reader getCharacterStream(long arg0, long arg1)
        {
            java.io.ReaderJNIImpl __return = new java.io.ReaderJNIImpl(getCharacterStream_mid4.CallObject(this, arg0, arg1));
            return ((java.io.Reader)__return);
        }

        private static readonly Caffeine.Jni.JMethod getCharacterStream_mid5;
        public java.io.Reader getCharacterStream()
        {
            java.io.ReaderJNIImpl __return = new java.io.ReaderJNIImpl(getCharacterStream_mid5.CallObject(this));
            return ((java.io.Reader)__return);
        }

        private static readonly Caffeine.Jni.JMethod setCharacterStream_mid6;
        /// <summary>
        /// The long is forwarded as-is, and the Java Writer that comes back is wrapped in
        /// WriterJNIImpl.
        /// </summary>
        public java.io.Writer setCharacterStream(long arg0)
        {
            java.io.WriterJNIImpl __return = new java.io.WriterJNIImpl(setCharacterStream_mid6.CallObject(this, arg0));
            return ((java.io.Writer)__return);
        }

        private static readonly Caffeine.Jni.JMethod free_mid7;
        /// <summary>
        /// This wrapper keeps no state of its own, so freeing is entirely up to the Java object.
        /// </summary>
        public void free()
        {
            free_mid7.CallVoid(this);
        }

        private static readonly Caffeine.Jni.JMethod getAsciiStream_mid8;
        public java.io.InputStream getAsciiStream()
        {
            java.io.InputStreamJNIImpl __return = new java.io.InputStreamJNIImpl(getAsciiStream_mid8.CallObject(this));
            return ((java.io.InputStream)__return);
        }

        private static readonly Caffeine.Jni.JMethod setAsciiStream_mid9;
        /// <summary>
        /// Mirrors setCharacterStream for bytes, wrapping the returned Java stream in
        /// OutputStreamJNIImpl.
        /// </summary>
        public java.io.OutputStream setAsciiStream(long arg0)
        {
            java.io.OutputStreamJNIImpl __return = new java.io.OutputStreamJNIImpl(setAsciiStream_mid9.CallObject(this, arg0));
            return ((java.io.OutputStream)__return);
        }

        private static readonly Caffeine.Jni.JMethod setString_mid10;
        public int setString(long arg0, java.lang.String arg1)
        {
            int __return = setString_mid10.CallInt(this, arg0, arg1);
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod setString_mid11;
        public int setString(long arg0, java.lang.String arg1, int arg2, int arg3)
        {
            int __return = setString_mid11.CallInt(this, arg0, arg1, arg2, arg3);
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod getSubString_mid12;
        /// <summary>
        /// The descriptor (JI) takes a long start and an int length. For example, getSubString(1,
        /// 5) sends 1L and 5 and wraps the resulting Java string.
        /// </summary>
        public java.lang.String getSubString(long arg0, int arg1)
        {
            java.lang.String __return = new java.lang.String(getSubString_mid12.CallObject(this, arg0, arg1));
            return __return;
        }
    } /* JAVA: java.sql.Clob */
}
