/*
 * Wraps a Java DataOutputStream so C# can write primitive values, in Java's big-endian binary
 * form, to an underlying Java OutputStream. The static constructor resolves each Java method once,
 * and every write forwards to the Java object, which encodes the value and passes the bytes to the
 * stream it was built on. size reports the running byte count that Java keeps. Data written here
 * can be read back in the same order through a DataInput such as the one DataInputJNIImpl wraps.
 */
namespace java.io {
    public class DataOutputStream : java.io.FilterOutputStream, DataOutput {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod size_mid0;
        private static readonly Caffeine.Jni.JMethod writeInt_mid1;
        private static readonly Caffeine.Jni.JMethod writeBytes_mid2;
        private static readonly Caffeine.Jni.JMethod writeChar_mid3;
        private static readonly Caffeine.Jni.JMethod writeUTF_mid4;
        private static readonly Caffeine.Jni.JMethod writeFloat_mid5;
        private static readonly Caffeine.Jni.JMethod writeBoolean_mid6;
        private static readonly Caffeine.Jni.JMethod writeByte_mid7;
        private static readonly Caffeine.Jni.JMethod writeDouble_mid8;
        private static readonly Caffeine.Jni.JMethod writeLong_mid9;
        private static readonly Caffeine.Jni.JMethod writeShort_mid10;
        private static readonly Caffeine.Jni.JMethod writeChars_mid11;
        private static readonly Caffeine.Jni.JMethod write_mid12;
        private static readonly Caffeine.Jni.JMethod write_mid13;
        private static readonly Caffeine.Jni.JMethod flush_mid14;

        static DataOutputStream() {
            clazz =  Caffeine.Jni.JClass.ForName("java/io/DataOutputStream");
            ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
            size_mid0 = clazz.GetMethod("size", "()I");
            writeInt_mid1 = clazz.GetMethod("writeInt", "(I)V");
            writeBytes_mid2 = clazz.GetMethod("writeBytes", "(Ljava/lang/String;)V");
            writeChar_mid3 = clazz.GetMethod("writeChar", "(I)V");
            writeUTF_mid4 = clazz.GetMethod("writeUTF", "(Ljava/lang/String;)V");
            writeFloat_mid5 = clazz.GetMethod("writeFloat", "(F)V");
            writeBoolean_mid6 = clazz.GetMethod("writeBoolean", "(Z)V");
            writeByte_mid7 = clazz.GetMethod("writeByte", "(I)V");
            writeDouble_mid8 = clazz.GetMethod("writeDouble", "(D)V");
            writeLong_mid9 = clazz.GetMethod("writeLong", "(J)V");
            writeShort_mid10 = clazz.GetMethod("writeShort", "(I)V");
            writeChars_mid11 = clazz.GetMethod("writeChars", "(Ljava/lang/String;)V");
            write_mid12 = clazz.GetMethod("write", "(I)V");
            write_mid13 = clazz.GetMethod("write", "([BII)V");
            flush_mid14 = clazz.GetMethod("flush", "()V");
        }

        /// <summary>
        /// Builds the Java stream on top of arg0, which must wrap a Java OutputStream.
        /// </summary>
        public DataOutputStream(java.io.OutputStream arg0) : base(ctor0, arg0) {
        }

        protected DataOutputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {

        }


        public DataOutputStream(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }


        /// <summary>
        /// Java's count of bytes written so far; it stops at Integer.MAX_VALUE instead of wrapping.
        /// </summary>
        public int size() {
            int __ret = size_mid0.CallInt(this);
            return __ret;
        }


        /// <summary>
        /// Writes four bytes, high byte first, so 258 becomes 00 00 01 02.
        /// </summary>
        public void writeInt(int arg0) {
            writeInt_mid1.CallVoid(this, arg0);
        }


        /// <summary>
        /// Keeps only the low byte of each char, so characters above 0xFF lose their high byte.
        /// </summary>
        public void writeBytes(java.lang.String arg0) {
            writeBytes_mid2.CallVoid(this, arg0);
        }


        /// <summary>
        /// The Java signature takes an int and writes its low 16 bits as two bytes.
        /// </summary>
        public void writeChar(int arg0) {
            writeChar_mid3.CallVoid(this, arg0);
        }


        /// <summary>
        /// Writes a two-byte length followed by the modified UTF-8 bytes; Java throws
        /// UTFDataFormatException when the encoded form is longer than 65535 bytes.
        /// </summary>
        public void writeUTF(java.lang.String arg0) {
            writeUTF_mid4.CallVoid(this, arg0);
        }


        public void writeFloat(float arg0) {
            writeFloat_mid5.CallVoid(this, arg0);
        }


        public void writeBoolean(bool arg0) {
            writeBoolean_mid6.CallVoid(this, arg0);
        }


        /// <summary>
        /// Only the low 8 bits of arg0 are written, so 0x1FF writes 0xFF.
        /// </summary>
        public void writeByte(int arg0) {
            writeByte_mid7.CallVoid(this, arg0);
        }


        public void writeDouble(double arg0) {
            writeDouble_mid8.CallVoid(this, arg0);
        }


        public void writeLong(long arg0) {
            writeLong_mid9.CallVoid(this, arg0);
        }


        /// <summary>
        /// Writes the low 16 bits, high byte first, so 0x1234 writes 0x12 and then 0x34.
        /// </summary>
        public void writeShort(int arg0) {
            writeShort_mid10.CallVoid(this, arg0);
        }


        /// <summary>
        /// Writes each char as two bytes, so a three-char string adds 6 to size.
        /// </summary>
        public void writeChars(java.lang.String arg0) {
            writeChars_mid11.CallVoid(this, arg0);
        }


        public override void write(int arg0) {
            write_mid12.CallVoid(this, arg0);
        }


        /// <summary>
        /// Writes arg2 bytes of arg0 starting at index arg1.
        /// </summary>
        public override void write(byte[] arg0, int arg1, int arg2) {
            write_mid13.CallVoid(this, arg0, arg1, arg2);
        }


        public override void flush() {
            flush_mid14.CallVoid(this);
        }

    }

}
