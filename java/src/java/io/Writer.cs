/*
 * Base for C# wrappers of Java writers. The static constructor resolves the java.io.Writer methods
 * once; the concrete write overloads and the append methods forward to the Java object, while
 * write(char[], int, int), close and flush are left abstract for each subclass to bind to its own
 * Java class. Because Writer is abstract, the append results are wrapped in WriterJNIImpl.
 */
namespace java.io {
    public abstract class Writer : java.lang.Object, java.lang.Appendable, Closeable, java.lang.AutoCloseable, Flushable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod append_mid0;
        private static readonly Caffeine.Jni.JMethod append_mid1;
        private static readonly Caffeine.Jni.JMethod append_mid2;
        private static readonly Caffeine.Jni.JMethod append_mid3;
        private static readonly Caffeine.Jni.JMethod append_mid4;
        private static readonly Caffeine.Jni.JMethod append_mid5;
        private static readonly Caffeine.Jni.JMethod write_mid6;
        private static readonly Caffeine.Jni.JMethod write_mid7;
        private static readonly Caffeine.Jni.JMethod write_mid8;
        private static readonly Caffeine.Jni.JMethod write_mid9;
        private static readonly Caffeine.Jni.JMethod write_mid10;
        private static readonly Caffeine.Jni.JMethod close_mid11;
        private static readonly Caffeine.Jni.JMethod flush_mid12;
        /// <summary>
        /// Subclasses must bind these three members to their own Java methods, as CharArrayWriter
        /// does.
        /// </summary>
        public abstract void write(char[] arg0, int arg1, int arg2);
        public abstract void close();
        public abstract void flush();

        static Writer() {
            clazz =  Caffeine.Jni.JClass.ForName("java/io/Writer");
            append_mid0 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/io/Writer;");
            append_mid1 = clazz.GetMethod("append", "(C)Ljava/io/Writer;");
            append_mid2 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/io/Writer;");
            append_mid3 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            append_mid4 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
            append_mid5 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
            write_mid6 = clazz.GetMethod("write", "([C)V");
            write_mid7 = clazz.GetMethod("write", "([CII)V");
            write_mid8 = clazz.GetMethod("write", "(I)V");
            write_mid9 = clazz.GetMethod("write", "(Ljava/lang/String;II)V");
            write_mid10 = clazz.GetMethod("write", "(Ljava/lang/String;)V");
            close_mid11 = clazz.GetMethod("close", "()V");
            flush_mid12 = clazz.GetMethod("flush", "()V");
        }

        /// <summary>
        /// Used by subclasses to create a new Java object with their own constructor handle; Writer
        /// resolves no constructor itself.
        /// </summary>
        protected Writer(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {

        }


        /// <summary>
        /// Wraps an existing Java reference.
        /// </summary>
        public Writer(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }


        /// <summary>
        /// Appends the chars of arg0 from arg1 up to but not including arg2, then wraps the
        /// returned Java writer, which is this same writer, in WriterJNIImpl.
        /// </summary>
        public virtual java.lang.Appendable append(java.lang.CharSequence arg0, int arg1, int arg2) {
            Caffeine.Jni.JMethod c = append_mid0;
            Writer __this = this;
            java.io.WriterJNIImpl __ret;
            __ret = new WriterJNIImpl(c.CallObject(__this, arg0, arg1, arg2));
            return __ret;
        }


        /// <summary>
        /// The char is sent as a Java char, and the result is wrapped like the other overloads.
        /// </summary>
        public virtual java.lang.Appendable append(char arg0) {
            Caffeine.Jni.JMethod c = append_mid1;
            Writer __this = this;
            java.io.WriterJNIImpl __ret;
            __ret = new WriterJNIImpl(c.CallObject(__this, arg0));
            return __ret;
        }


        public virtual java.lang.Appendable append(java.lang.CharSequence arg0) {
            Caffeine.Jni.JMethod c = append_mid2;
            Writer __this = this;
            java.io.WriterJNIImpl __ret;
            __ret = new WriterJNIImpl(c.CallObject(__this, arg0));
            return __ret;
        }


        /// <summary>
        /// Writes every element of arg0 through Java's write(char[]).
        /// </summary>
        public virtual void write(char[] arg0) {
            write_mid6.CallVoid(this, arg0);
        }


        /// <summary>
        /// Only the low 16 bits of arg0 are written, as one char.
        /// </summary>
        public virtual void write(int arg0) {
            write_mid8.CallVoid(this, arg0);
        }


        /// <summary>
        /// Writes arg2 chars of arg0 starting at index arg1; arg1 = 0 and arg2 = 3 on "hello"
        /// writes "hel".
        /// </summary>
        public virtual void write(java.lang.String arg0, int arg1, int arg2) {
            write_mid9.CallVoid(this, arg0, arg1, arg2);
        }


        public virtual void write(java.lang.String arg0) {
            write_mid10.CallVoid(this, arg0);
        }

    }

}
