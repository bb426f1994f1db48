/*
 * Gives C# code access to a Java BufferedWriter through JNI. The static constructor looks up the
 * Java class, two constructor handles and six method handles by their JNI descriptors. Each C#
 * member then packs its arguments into an object array and calls the matching handle. An instance
 * either creates a new Java object through a constructor handle or wraps an existing reference,
 * and all instances share the static handles.
 */
namespace java.io {
    public class BufferedWriter : Writer {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod newLine_mid0;
        private static readonly Caffeine.Jni.JMethod write_mid1;
        private static readonly Caffeine.Jni.JMethod write_mid2;
        private static readonly Caffeine.Jni.JMethod write_mid3;
        private static readonly Caffeine.Jni.JMethod close_mid4;
        private static readonly Caffeine.Jni.JMethod flush_mid5;

        /// <summary>
        /// Descriptors use JNI notation, so "(Ljava/io/Writer;I)V" takes a Writer and an int and
        /// returns void.
        /// </summary>
        static BufferedWriter() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/BufferedWriter");
            ctor0 = clazz.GetConstructor("(Ljava/io/Writer;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/Writer;I)V");
            newLine_mid0 = clazz.GetMethod("newLine", "()V");
            write_mid1 = clazz.GetMethod("write", "([CII)V");
            write_mid2 = clazz.GetMethod("write", "(Ljava/lang/String;II)V");
            write_mid3 = clazz.GetMethod("write", "(I)V");
            close_mid4 = clazz.GetMethod("close", "()V");
            flush_mid5 = clazz.GetMethod("flush", "()V");
        }

        public BufferedWriter(Writer arg0) : base(ctor0, new object[] { arg0 }) {
        }

        /// <summary>
        /// The array order must follow the descriptor: arg0 fills the Writer slot and arg1 the int
        /// slot of ctor1.
        /// </summary>
        public BufferedWriter(Writer arg0, int arg1) : base(ctor1, new object[] { arg0, arg1 }) {
        }

        protected BufferedWriter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>
        /// Wraps an already existing Java object instead of creating a new one.
        /// </summary>
        public BufferedWriter(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        public virtual void newLine() {
            // The empty array matches the "()V" descriptor, which takes no arguments.
            newLine_mid0.CallVoid(this, new object[0]);
        }

        public override void write(char[] arg0, int arg1, int arg2) {
            write_mid1.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public override void write(java.lang.String arg0, int arg1, int arg2) {
            write_mid2.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public override void write(int arg0) {
            write_mid3.CallVoid(this, new object[] { arg0 });
        }

        public override void close() {
            close_mid4.CallVoid(this, new object[0]);
        }

        public override void flush() {
            flush_mid5.CallVoid(this, new object[0]);
        }
    }
}
