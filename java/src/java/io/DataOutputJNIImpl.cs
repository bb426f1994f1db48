/*
 * Forwards each java.io.DataOutput call from C# to a wrapped Java object through JNI. The static
 * constructor looks up the interface once and stores fourteen method IDs in static fields, each
 * found by name plus JNI descriptor. Every wrapper then passes its arguments unchanged to the
 * matching ID, with the wrapped object as the target. Nothing is buffered or converted on the C#
 * side, so byte order and encoding are whatever the Java implementation produces.
 */
namespace java.io { 
    using Caffeine;
    using Caffeine.Jni;

    public sealed class DataOutputJNIImpl : java.lang.Object, global::java.io.DataOutput {
    
        private static readonly JClass clazz;
        static DataOutputJNIImpl() {
            clazz = JClass.ForName("java/io/DataOutput");
            // The three write overloads share one name, so only the descriptor tells them apart:
            // ([BII)V takes an array, an offset and a length, ([B)V takes an array, and (I)V takes
            // one int.
            write_mid0 = clazz.GetMethod(@"write", @"([BII)V");
            write_mid1 = clazz.GetMethod(@"write", @"([B)V");
            write_mid2 = clazz.GetMethod(@"write", @"(I)V");
            writeInt_mid3 = clazz.GetMethod(@"writeInt", @"(I)V");
            writeBytes_mid4 = clazz.GetMethod(@"writeBytes", @"(Ljava/lang/String;)V");
            writeChar_mid5 = clazz.GetMethod(@"writeChar", @"(I)V");
            writeUTF_mid6 = clazz.GetMethod(@"writeUTF", @"(Ljava/lang/String;)V");
            writeFloat_mid7 = clazz.GetMethod(@"writeFloat", @"(F)V");
            writeBoolean_mid8 = clazz.GetMethod(@"writeBoolean", @"(Z)V");
            writeByte_mid9 = clazz.GetMethod(@"writeByte", @"(I)V");
            writeDouble_mid10 = clazz.GetMethod(@"writeDouble", @"(D)V");
            writeLong_mid11 = clazz.GetMethod(@"writeLong", @"(J)V");
            writeShort_mid12 = clazz.GetMethod(@"writeShort", @"(I)V");
            writeChars_mid13 = clazz.GetMethod(@"writeChars", @"(Ljava/lang/String;)V");
        }
        public DataOutputJNIImpl(JObject other) : base(other) {}
        /// <summary>
        /// These fields are declared after the static constructor but are assigned only inside it.
        /// Static readonly fields without initializers are not affected by their order in the text.
        /// </summary>
        private static readonly JMethod write_mid0;
        private static readonly JMethod write_mid1;
        private static readonly JMethod write_mid2;
        private static readonly JMethod writeInt_mid3;
        private static readonly JMethod writeBytes_mid4;
        private static readonly JMethod writeChar_mid5;
        private static readonly JMethod writeUTF_mid6;
        private static readonly JMethod writeFloat_mid7;
        private static readonly JMethod writeBoolean_mid8;
        private static readonly JMethod writeByte_mid9;
        private static readonly JMethod writeDouble_mid10;
        private static readonly JMethod writeLong_mid11;
        private static readonly JMethod writeShort_mid12;
        private static readonly JMethod writeChars_mid13;
        
        public static JClass JClass { get {
            return clazz;
        }}
        
        public void write(byte[] arg0, int arg1, int arg2) {
            write_mid0.CallVoid(this, arg0, arg1, arg2);
        }
        
        public void write(byte[] arg0) {
            write_mid1.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Java's DataOutput.write(int) keeps only the low 8 bits, so write(0x1FF) emits the single
        /// byte 0xFF.
        /// </summary>
        public void write(int arg0) {
            write_mid2.CallVoid(this, arg0);
        }
        
        public void writeInt(int arg0) {
            writeInt_mid3.CallVoid(this, arg0);
        }
        
        public void writeBytes(java.lang.String arg0) {
            writeBytes_mid4.CallVoid(this, arg0);
        }
        
        public void writeChar(int arg0) {
            writeChar_mid5.CallVoid(this, arg0);
        }
        
        public void writeUTF(java.lang.String arg0) {
            writeUTF_mid6.CallVoid(this, arg0);
        }
        
        public void writeFloat(float arg0) {
            writeFloat_mid7.CallVoid(this, arg0);
        }
        
        public void writeBoolean(global::System.Boolean arg0) {
            writeBoolean_mid8.CallVoid(this, arg0);
        }
        
        public void writeByte(int arg0) {
            writeByte_mid9.CallVoid(this, arg0);
        }
        
        public void writeDouble(double arg0) {
            writeDouble_mid10.CallVoid(this, arg0);
        }
        
        public void writeLong(long arg0) {
            writeLong_mid11.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Java writes the low 16 bits, high byte first, so writeShort(0x12345) emits 0x23 and then
        /// 0x45.
        /// </summary>
        public void writeShort(int arg0) {
            writeShort_mid12.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Java writes two bytes per char here, unlike writeBytes, which keeps only the low byte of
        /// each char.
        /// </summary>
        public void writeChars(java.lang.String arg0) {
            writeChars_mid13.CallVoid(this, arg0);
        }
        
    }
}
