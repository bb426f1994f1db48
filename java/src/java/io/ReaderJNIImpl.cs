/*
 * Wraps an existing Java Reader reference. Its close and read(char[],int,int) handles are looked
 * up on java/io/Reader itself rather than on a concrete subclass, and no constructor here creates
 * a new Java object.
 */
using Caffeine.Jni;

namespace java.io {
    public sealed class ReaderJNIImpl: Reader {
        private static readonly JClass clazz;
        static ReaderJNIImpl() {   
            clazz = JClass.ForName("java/io/Reader");
            close_mid0 = clazz.GetMethod("close", "()V");
            read_mid5 = clazz.GetMethod("read", "([CII)I");
        }
        public ReaderJNIImpl(JObject other): base(other){ }

        public override void close() {
            close_mid0.CallVoid((JObject)this);
        }

        public override int read(char[] arg0, int arg1, int arg2) {
            // Returns Java's count of chars read, or -1 at the end of the stream.
            int r = read_mid5.CallInt(this, arg0, arg1, arg2);
            return r;
        }

        private static readonly JMethod close_mid0;
        private static readonly JMethod read_mid5;


    }
}
