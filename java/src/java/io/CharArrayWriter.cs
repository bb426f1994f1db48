/*
 * Exposes a Java CharArrayWriter to C# through JNI: the static constructor resolves the Java class
 * and each constructor and method once, by name and JNI signature, and every instance method
 * forwards to the Java object through the matching handle. The character buffer lives on the Java
 * side, so calls such as write, size and toCharArray all see the same Java state. The append
 * overloads wrap the Java return value in a new CharArrayWriter, and toCharArray reads the
 * returned Java char array through JCharArray.
 */
namespace java.io {
    public class CharArrayWriter : Writer {
        /// <summary>
        /// Handle for the Java class, set once in the static constructor and then used by every
        /// lookup and by the JClass property.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod size_mid0;
        private static readonly Caffeine.Jni.JMethod toCharArray_mid1;
        private static readonly Caffeine.Jni.JMethod reset_mid2;
        private static readonly Caffeine.Jni.JMethod writeTo_mid3;
        private static readonly Caffeine.Jni.JMethod toString_mid4;
        private static readonly Caffeine.Jni.JMethod append_mid5;
        private static readonly Caffeine.Jni.JMethod append_mid6;
        private static readonly Caffeine.Jni.JMethod append_mid7;
        private static readonly Caffeine.Jni.JMethod append_mid8;
        private static readonly Caffeine.Jni.JMethod append_mid9;
        private static readonly Caffeine.Jni.JMethod append_mid10;
        private static readonly Caffeine.Jni.JMethod append_mid11;
        private static readonly Caffeine.Jni.JMethod append_mid12;
        private static readonly Caffeine.Jni.JMethod append_mid13;
        private static readonly Caffeine.Jni.JMethod write_mid14;
        private static readonly Caffeine.Jni.JMethod write_mid15;
        private static readonly Caffeine.Jni.JMethod write_mid16;
        private static readonly Caffeine.Jni.JMethod close_mid17;
        private static readonly Caffeine.Jni.JMethod flush_mid18;

        /// <summary>
        /// Runs before the type is first used, so each later call only reuses a stored handle; each
        /// signature must match a Java member, for example
        /// (Ljava/lang/CharSequence;II)Ljava/io/CharArrayWriter; is the append that takes a
        /// CharSequence and two ints and returns CharArrayWriter.
        /// </summary>
        static CharArrayWriter() {
            clazz =  Caffeine.Jni.JClass.ForName("java/io/CharArrayWriter");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(I)V");
            size_mid0 = clazz.GetMethod("size", "()I");
            toCharArray_mid1 = clazz.GetMethod("toCharArray", "()[C");
            reset_mid2 = clazz.GetMethod("reset", "()V");
            writeTo_mid3 = clazz.GetMethod("writeTo", "(Ljava/io/Writer;)V");
            toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            append_mid5 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
            append_mid6 = clazz.GetMethod("append", "(C)Ljava/io/Writer;");
            append_mid7 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/io/Writer;");
            append_mid8 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/io/Writer;");
            append_mid9 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            append_mid10 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
            append_mid11 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/io/CharArrayWriter;");
            append_mid12 = clazz.GetMethod("append", "(C)Ljava/io/CharArrayWriter;");
            append_mid13 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/io/CharArrayWriter;");
            write_mid14 = clazz.GetMethod("write", "([CII)V");
            write_mid15 = clazz.GetMethod("write", "(I)V");
            write_mid16 = clazz.GetMethod("write", "(Ljava/lang/String;II)V");
            close_mid17 = clazz.GetMethod("close", "()V");
            flush_mid18 = clazz.GetMethod("flush", "()V");
        }

        /// <summary>
        /// Creates a new Java CharArrayWriter through the no-argument constructor handle.
        /// </summary>
        public CharArrayWriter() : base(ctor0) {
        }

        /// <summary>
        /// arg0 goes to the Java constructor that takes one int, the initial buffer size; Java
        /// rejects a negative value with IllegalArgumentException.
        /// </summary>
        public CharArrayWriter(int arg0) : base(ctor1, arg0) {
        }

        /// <summary>
        /// For subclasses that create their Java object through their own constructor handle and
        /// arguments.
        /// </summary>
        protected CharArrayWriter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {

        }


        /// <summary>
        /// Wraps an existing Java reference without creating a new object; the append methods use
        /// it to wrap their results.
        /// </summary>
        public CharArrayWriter(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }


        /// <summary>
        /// Number of chars currently held in the Java buffer.
        /// </summary>
        public virtual int size() {
            int __ret = size_mid0.CallInt(this);
            return __ret;
        }


        public virtual char[] toCharArray() {
            char[] __ret;
            // The Java call returns a char[] reference (signature ()[C); it is wrapped in
            // JCharArray, and its Elements are cast through object to char[].
            __ret = (char[])(object)new Caffeine.Jni.JCharArray(toCharArray_mid1.CallObject(this)).Elements;
            return __ret;
        }


        /// <summary>
        /// Empties the Java buffer, so size becomes 0 and later writes start again from the
        /// beginning while the same Java object stays in use.
        /// </summary>
        public virtual void reset() {
            reset_mid2.CallVoid(this);
        }


        /// <summary>
        /// Writes the whole Java buffer into arg0, which must wrap a Java Writer because it is
        /// passed as the Writer argument.
        /// </summary>
        public virtual void writeTo(java.io.Writer arg0) {
            writeTo_mid3.CallVoid(this, arg0);
        }


        public override java.lang.String toString() {
            // Wraps the Java String that holds the buffer's current contents.
            java.lang.String __ret = new java.lang.String(toString_mid4.CallObject(this));
            return __ret;
        }


        public override java.lang.Appendable append(java.lang.CharSequence arg0) {
            // Uses the handle whose Java signature returns CharArrayWriter, so the result is
            // wrapped as a CharArrayWriter; in Java that result is this same writer, so it gets a
            // second C# wrapper.
            Caffeine.Jni.JMethod c = append_mid11;
            java.io.CharArrayWriter __this = this;
            java.io.CharArrayWriter __ret;
            __ret = new CharArrayWriter(c.CallObject(__this, arg0));
            return __ret;
        }


        public override java.lang.Appendable append(char arg0) {
            Caffeine.Jni.JMethod c = append_mid12;
            java.io.CharArrayWriter __this = this;
            java.io.CharArrayWriter __ret;
            // The char is passed as a Java char, and the result is wrapped the same way as in the
            // CharSequence overload.
            __ret = new CharArrayWriter(c.CallObject(__this, arg0));
            return __ret;
        }


        public override java.lang.Appendable append(java.lang.CharSequence arg0, int arg1, int arg2) {
            Caffeine.Jni.JMethod c = append_mid13;
            java.io.CharArrayWriter __this = this;
            java.io.CharArrayWriter __ret;
            // Appends the chars of arg0 from index arg1 up to but not including arg2; for example,
            // arg1 = 2 and arg2 = 5 appends three chars.
            __ret = new CharArrayWriter(c.CallObject(__this, arg0, arg1, arg2));
            return __ret;
        }


        public override void write(char[] arg0, int arg1, int arg2) {
            // Copies arg2 chars of arg0 starting at arg1; for example, arg1 = 1 and arg2 = 3 takes
            // arg0[1], arg0[2] and arg0[3].
            write_mid14.CallVoid(this, arg0, arg1, arg2);
        }


        public override void write(int arg0) {
            // Java keeps only the low 16 bits of arg0 as one char, so 0x10041 is stored as 'A'
            // (0x0041).
            write_mid15.CallVoid(this, arg0);
        }


        public override void write(java.lang.String arg0, int arg1, int arg2) {
            // Follows the same offset-and-length rule as the char[] overload, applied to the
            // characters of arg0.
            write_mid16.CallVoid(this, arg0, arg1, arg2);
        }


        public override void close() {
            // Forwarded to Java, where closing a CharArrayWriter leaves the buffer readable.
            close_mid17.CallVoid(this);
        }


        public override void flush() {
            flush_mid18.CallVoid(this);
        }

    }

}
