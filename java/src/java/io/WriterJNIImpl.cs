/*
 * Wraps an existing Java Writer reference, forwarding write(char[],int,int), close and flush to
 * methods looked up on java/io/Writer. Other Writer overloads are not overridden here, so they
 * behave as the C# Writer base defines them.
 */
using Caffeine.Jni;

namespace java.io {
    public sealed class WriterJNIImpl: Writer {
        private static readonly JClass clazz;
        static WriterJNIImpl() {   
            clazz = JClass.ForName("java/io/Writer");
            write_mid7 = clazz.GetMethod("write", "([CII)V");
            close_mid11 = clazz.GetMethod("close", "()V");
            flush_mid12 = clazz.GetMethod("flush", "()V");
        }
        /// <summary>
        /// This is the only constructor, so this class never creates a Java Writer itself.
        /// </summary>
        public WriterJNIImpl(JObject other): base(other){ }

        public override void write(char[] arg0, int arg1, int arg2) {
            write_mid7.CallVoid(this, arg0, arg1, arg2);
        }

        public override void close() {
            close_mid11.CallVoid((JObject)this);
        }

        public override void flush() {
            flush_mid12.CallVoid((JObject)this);
        }

        private static readonly JMethod write_mid7;
        private static readonly JMethod close_mid11;
        private static readonly JMethod flush_mid12;


    }
}
