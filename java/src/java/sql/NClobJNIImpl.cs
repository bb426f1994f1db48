/*
 * Lets C# code use a Java object that implements java.sql.NClob through the NClob interface. The
 * static constructor looks every method up once on the NClob interface itself. Each C# method that
 * has parameters packs them into an object array in descriptor order and calls the cached handle
 * on the wrapped reference; object results are wrapped in the matching JNIImpl proxy or in
 * java.lang.String. Instances are made only from an existing JObject, so they come from other
 * calls that return a Java NClob.
 */
using Caffeine.Jni;

namespace java.sql
{
    public sealed class NClobJNIImpl : java.lang.Object, NClob
    {
        private static readonly JClass clazz;
        private static readonly JMethod length_mid0;
        private static readonly JMethod position_mid1;
        private static readonly JMethod position_mid2;
        private static readonly JMethod truncate_mid3;
        private static readonly JMethod getCharacterStream_mid4;
        private static readonly JMethod getCharacterStream_mid5;
        private static readonly JMethod setCharacterStream_mid6;
        private static readonly JMethod free_mid7;
        private static readonly JMethod getAsciiStream_mid8;
        private static readonly JMethod setAsciiStream_mid9;
        private static readonly JMethod setString_mid10;
        private static readonly JMethod setString_mid11;
        private static readonly JMethod getSubString_mid12;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static NClobJNIImpl()
        {
            // Lookups use the java/sql/NClob interface, so every descriptor must match the
            // interface's declarations, not those of any implementing class.
            clazz = JClass.ForName("java/sql/NClob");
            length_mid0 = clazz.GetMethod("length", "()J");
            position_mid1 = clazz.GetMethod("position", "(Ljava/sql/Clob;J)J");
            position_mid2 = clazz.GetMethod("position", "(Ljava/lang/String;J)J");
            truncate_mid3 = clazz.GetMethod("truncate", "(J)V");
            // The two getCharacterStream overloads differ only by descriptor: (JJ) takes a start
            // position and a length, () takes none.
            getCharacterStream_mid4 = clazz.GetMethod("getCharacterStream", "(JJ)Ljava/io/Reader;");
            getCharacterStream_mid5 = clazz.GetMethod("getCharacterStream", "()Ljava/io/Reader;");
            setCharacterStream_mid6 = clazz.GetMethod("setCharacterStream", "(J)Ljava/io/Writer;");
            free_mid7 = clazz.GetMethod("free", "()V");
            getAsciiStream_mid8 = clazz.GetMethod("getAsciiStream", "()Ljava/io/InputStream;");
            setAsciiStream_mid9 = clazz.GetMethod("setAsciiStream", "(J)Ljava/io/OutputStream;");
            // The two setString forms are told apart by descriptor; the four-argument one also
            // takes an offset and a length into the supplied string, and both return an int count.
            setString_mid10 = clazz.GetMethod("setString", "(JLjava/lang/String;)I");
            setString_mid11 = clazz.GetMethod("setString", "(JLjava/lang/String;II)I");
            getSubString_mid12 = clazz.GetMethod("getSubString", "(JI)Ljava/lang/String;");
        }
        public NClobJNIImpl(JObject other) : base(other)
        {

        }
        public long length()
        {
            var _method = length_mid0;
            var _self = this;
            long _result;
            _result = _method.CallLong(_self);
            return _result;
        }
        /// <summary>
        /// The Clob reference and the boxed long go to Java in descriptor order; in JDBC the start
        /// position counts from 1 and the result is the position found or -1.
        /// </summary>
        public long position(Clob arg0, long arg1)
        {
            var _method = position_mid1;
            var _self = this;
            long _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallLong(_self, _args);
            return _result;
        }
        public long position(java.lang.String arg0, long arg1)
        {
            var _method = position_mid2;
            var _self = this;
            long _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallLong(_self, _args);
            return _result;
        }
        public void truncate(long arg0)
        {
            var _method = truncate_mid3;
            var _self = this;
            var _args = new object[] { arg0 };
            _method.CallVoid(_self, _args);
        }
        public java.io.Reader getCharacterStream(long arg0, long arg1)
        {
            var _method = getCharacterStream_mid4;
            var _self = this;
            java.io.Reader _result;
            var _args = new object[] { arg0, arg1 };
            _result = new java.io.ReaderJNIImpl(_method.CallObject(_self, _args));
            return _result;
        }
        public java.io.Reader getCharacterStream()
        {
            var _method = getCharacterStream_mid5;
            var _self = this;
            java.io.Reader _result;
            _result = new java.io.ReaderJNIImpl(_method.CallObject(_self));
            return _result;
        }
        /// <summary>
        /// The returned Java Writer is wrapped in WriterJNIImpl; writing through it changes the
        /// NClob from position arg0, which JDBC counts from 1.
        /// </summary>
        public java.io.Writer setCharacterStream(long arg0)
        {
            var _method = setCharacterStream_mid6;
            var _self = this;
            java.io.Writer _result;
            var _args = new object[] { arg0 };
            _result = new java.io.WriterJNIImpl(_method.CallObject(_self, _args));
            return _result;
        }
        /// <summary>
        /// Unlike the other methods, this calls the cached handle directly with no args array,
        /// since free takes no parameters; JDBC treats the NClob as unusable afterwards.
        /// </summary>
        public void free()
        {
            free_mid7.CallVoid(this);
        }
        public java.io.InputStream getAsciiStream()
        {
            var _method = getAsciiStream_mid8;
            var _self = this;
            java.io.InputStream _result;
            _result = new java.io.InputStreamJNIImpl(_method.CallObject(_self));
            return _result;
        }
        public java.io.OutputStream setAsciiStream(long arg0)
        {
            var _method = setAsciiStream_mid9;
            var _self = this;
            java.io.OutputStream _result;
            var _args = new object[] { arg0 };
            _result = new java.io.OutputStreamJNIImpl(_method.CallObject(_self, _args));
            return _result;
        }
        public int setString(long arg0, java.lang.String arg1)
        {
            var _method = setString_mid10;
            var _self = this;
            int _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallInt(_self, _args);
            return _result;
        }
        /// <summary>
        /// Arguments go in descriptor order (J, String, I, I): position, text, offset into the
        /// text, then length, so swapping the two ints changes which characters are written.
        /// </summary>
        public int setString(long arg0, java.lang.String arg1, int arg2, int arg3)
        {
            var _method = setString_mid11;
            var _self = this;
            int _result;
            var _args = new object[] { arg0, arg1, arg2, arg3 };
            _result = _method.CallInt(_self, _args);
            return _result;
        }
        /// <summary>
        /// For example, getSubString(1, 5) asks for the first five characters, since JDBC positions
        /// start at 1; the Java String result is wrapped in java.lang.String.
        /// </summary>
        public java.lang.String getSubString(long arg0, int arg1)
        {
            var _method = getSubString_mid12;
            var _self = this;
            java.lang.String _result;
            var _args = new object[] { arg0, arg1 };
            _result = new java.lang.String(_method.CallObject(_self, _args));
            return _result;
        }
    }
}
