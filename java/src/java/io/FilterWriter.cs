/*
 * Binds the write, close and flush overloads of Java's FilterWriter to JNI handles that the static
 * constructor resolves once. Each override forwards its arguments to the Java method with the same
 * signature. The class is abstract, so it is only built through a subclass, either with that
 * subclass's constructor handle or by wrapping an existing reference.
 */
namespace java.io {
    public abstract class FilterWriter : Writer {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod write_mid0;
        private static readonly Caffeine.Jni.JMethod write_mid1;
        private static readonly Caffeine.Jni.JMethod write_mid2;
        private static readonly Caffeine.Jni.JMethod close_mid3;
        private static readonly Caffeine.Jni.JMethod flush_mid4;

        static FilterWriter() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/FilterWriter");
            // The handle numbering differs from BufferedWriter: here mid0 is the String overload
            // and mid1 the char-array one.
            write_mid0 = clazz.GetMethod("write", "(Ljava/lang/String;II)V");
            write_mid1 = clazz.GetMethod("write", "([CII)V");
            write_mid2 = clazz.GetMethod("write", "(I)V");
            close_mid3 = clazz.GetMethod("close", "()V");
            flush_mid4 = clazz.GetMethod("flush", "()V");
        }

        protected FilterWriter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public FilterWriter(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        public override void write(java.lang.String arg0, int arg1, int arg2) {
            write_mid0.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        /// <summary>
        /// arg1 and arg2 go unchanged to the two ints of "([CII)V", and nothing checks them on the
        /// C# side.
        /// </summary>
        public override void write(char[] arg0, int arg1, int arg2) {
            write_mid1.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public override void write(int arg0) {
            write_mid2.CallVoid(this, new object[] { arg0 });
        }

        public override void close() {
            close_mid3.CallVoid(this, new object[0]);
        }

        public override void flush() {
            flush_mid4.CallVoid(this, new object[0]);
        }
    }
}
