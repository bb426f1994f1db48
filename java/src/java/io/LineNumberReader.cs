/*
 * Wraps a Java LineNumberReader, a buffered reader that counts the line terminators it reads past.
 * Both public constructors build the Java object on top of a C# Reader wrapper. Every read, mark,
 * reset or skip is forwarded to Java, so the line count advances as these calls consume text, and
 * getLineNumber and setLineNumber read and set that count directly.
 */
namespace java.io {
    public class LineNumberReader : java.io.BufferedReader {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod getLineNumber_mid0;
        private static readonly Caffeine.Jni.JMethod setLineNumber_mid1;
        private static readonly Caffeine.Jni.JMethod readLine_mid2;
        private static readonly Caffeine.Jni.JMethod mark_mid3;
        private static readonly Caffeine.Jni.JMethod reset_mid4;
        private static readonly Caffeine.Jni.JMethod read_mid5;
        private static readonly Caffeine.Jni.JMethod read_mid6;
        private static readonly Caffeine.Jni.JMethod skip_mid7;

        static LineNumberReader() {
            clazz =  Caffeine.Jni.JClass.ForName("java/io/LineNumberReader");
            ctor0 = clazz.GetConstructor("(Ljava/io/Reader;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/Reader;I)V");
            getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
            setLineNumber_mid1 = clazz.GetMethod("setLineNumber", "(I)V");
            readLine_mid2 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
            mark_mid3 = clazz.GetMethod("mark", "(I)V");
            reset_mid4 = clazz.GetMethod("reset", "()V");
            read_mid5 = clazz.GetMethod("read", "([CII)I");
            read_mid6 = clazz.GetMethod("read", "()I");
            skip_mid7 = clazz.GetMethod("skip", "(J)J");
        }

        public LineNumberReader(java.io.Reader arg0) : base(ctor0, arg0) {
        }

        /// <summary>
        /// arg1 is the buffer size of the Java reader; Java rejects a size of 0 or less.
        /// </summary>
        public LineNumberReader(java.io.Reader arg0, int arg1) : base(ctor1, arg0, arg1) {
        }

        protected LineNumberReader(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {

        }


        public LineNumberReader(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }


        public virtual int getLineNumber() {
            int __ret = getLineNumber_mid0.CallInt(this);
            return __ret;
        }


        /// <summary>
        /// Changes only the counter; the read position in the stream does not move.
        /// </summary>
        public virtual void setLineNumber(int arg0) {
            setLineNumber_mid1.CallVoid(this, arg0);
        }


        /// <summary>
        /// The Java result is wrapped as it comes back; a Java null at end of stream is returned
        /// as null.
        /// </summary>
        public override java.lang.String readLine() {
            // Java also increments the line number for each line it returns.
            var __obj = readLine_mid2.CallObject(this);
            if (__obj == null) {
                return null;
            }
            java.lang.String __ret = new java.lang.String(__obj);
            return __ret;
        }


        /// <summary>
        /// arg0 is how many chars may be read before the mark is lost; a later reset also restores
        /// the line number saved here.
        /// </summary>
        public override void mark(int arg0) {
            mark_mid3.CallVoid(this, arg0);
        }


        public override void reset() {
            reset_mid4.CallVoid(this);
        }


        /// <summary>
        /// Returns how many chars were stored into arg0 from index arg1, at most arg2, or -1 at end
        /// of stream.
        /// </summary>
        public override int read(char[] arg0, int arg1, int arg2) {
            int __ret = read_mid5.CallInt(this, arg0, arg1, arg2);
            return __ret;
        }


        /// <summary>
        /// Returns the char as 0 to 65535, or -1 at end of stream; Java turns a \r\n pair into a
        /// single '\n'.
        /// </summary>
        public override int read() {
            int __ret = read_mid6.CallInt(this);
            return __ret;
        }


        /// <summary>
        /// Returns how many chars were actually skipped; Java throws IllegalArgumentException for a
        /// negative arg0.
        /// </summary>
        public override long skip(long arg0) {
            long __ret = skip_mid7.CallLong(this, arg0);
            return __ret;
        }

    }

}
