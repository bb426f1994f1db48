/*
 * Lets C# code read from any Java object that implements java.io.DataInput: the class handle comes
 * from the interface itself, so each method ID found in the static constructor works on whatever
 * Java class backs the wrapped reference. Instances are only ever created by wrapping an existing
 * Java reference, and every read forwards to Java and returns the value as the matching C# type.
 * Each read advances the Java stream, so the order of calls decides which bytes each method sees.
 */
namespace java.io {
    public sealed class DataInputJNIImpl : java.lang.Object, DataInput {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod readLine_mid0;
        private static readonly Caffeine.Jni.JMethod readInt_mid1;
        private static readonly Caffeine.Jni.JMethod readChar_mid2;
        private static readonly Caffeine.Jni.JMethod readFully_mid3;
        private static readonly Caffeine.Jni.JMethod readFully_mid4;
        private static readonly Caffeine.Jni.JMethod readUTF_mid5;
        private static readonly Caffeine.Jni.JMethod readFloat_mid6;
        private static readonly Caffeine.Jni.JMethod readBoolean_mid7;
        private static readonly Caffeine.Jni.JMethod readByte_mid8;
        private static readonly Caffeine.Jni.JMethod readDouble_mid9;
        private static readonly Caffeine.Jni.JMethod readLong_mid10;
        private static readonly Caffeine.Jni.JMethod readShort_mid11;
        private static readonly Caffeine.Jni.JMethod skipBytes_mid12;
        private static readonly Caffeine.Jni.JMethod readUnsignedByte_mid13;
        private static readonly Caffeine.Jni.JMethod readUnsignedShort_mid14;

        static DataInputJNIImpl() {
            // Looks up the interface rather than a concrete class; JNI method IDs taken from an
            // interface can be used on any object that implements it.
            clazz =  Caffeine.Jni.JClass.ForName("java/io/DataInput");
            readLine_mid0 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
            readInt_mid1 = clazz.GetMethod("readInt", "()I");
            readChar_mid2 = clazz.GetMethod("readChar", "()C");
            readFully_mid3 = clazz.GetMethod("readFully", "([B)V");
            readFully_mid4 = clazz.GetMethod("readFully", "([BII)V");
            readUTF_mid5 = clazz.GetMethod("readUTF", "()Ljava/lang/String;");
            readFloat_mid6 = clazz.GetMethod("readFloat", "()F");
            readBoolean_mid7 = clazz.GetMethod("readBoolean", "()Z");
            readByte_mid8 = clazz.GetMethod("readByte", "()B");
            readDouble_mid9 = clazz.GetMethod("readDouble", "()D");
            readLong_mid10 = clazz.GetMethod("readLong", "()J");
            readShort_mid11 = clazz.GetMethod("readShort", "()S");
            skipBytes_mid12 = clazz.GetMethod("skipBytes", "(I)I");
            readUnsignedByte_mid13 = clazz.GetMethod("readUnsignedByte", "()I");
            readUnsignedShort_mid14 = clazz.GetMethod("readUnsignedShort", "()I");
        }

        /// <summary>
        /// The only constructor: it wraps a Java reference that must implement DataInput.
        /// </summary>
        public DataInputJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }


        public java.lang.String readLine() {
            // A Java null (end of stream) is returned as null.
            var __obj = readLine_mid0.CallObject(this);
            java.lang.String __ret = __obj == null ? null : new java.lang.String(__obj);
            return __ret;
        }


        /// <summary>
        /// Reads four bytes, most significant first, so the bytes 00 00 01 02 give 258.
        /// </summary>
        public int readInt() {
            int __ret = readInt_mid1.CallInt(this);
            return __ret;
        }


        public char readChar() {
            char __ret = readChar_mid2.CallChar(this);
            return __ret;
        }


        /// <summary>
        /// Fills the whole array; in Java this blocks until the array is full and throws
        /// EOFException if the stream ends first.
        /// </summary>
        public void readFully(byte[] arg0) {
            readFully_mid3.CallVoid(this, arg0);
        }


        /// <summary>
        /// Fills arg2 bytes of arg0 starting at index arg1.
        /// </summary>
        public void readFully(byte[] arg0, int arg1, int arg2) {
            readFully_mid4.CallVoid(this, arg0, arg1, arg2);
        }


        /// <summary>
        /// Java reads a two-byte length and then that many bytes of modified UTF-8.
        /// </summary>
        public java.lang.String readUTF() {
            java.lang.String __ret = new java.lang.String(readUTF_mid5.CallObject(this));
            return __ret;
        }


        public float readFloat() {
            float __ret = readFloat_mid6.CallFloat(this);
            return __ret;
        }


        /// <summary>
        /// A zero byte reads as false and any other byte as true.
        /// </summary>
        public bool readBoolean() {
            bool __ret = readBoolean_mid7.CallBoolean(this);
            return __ret;
        }


        /// <summary>
        /// A Java byte is signed, so the result is an sbyte from -128 to 127; 0xFF comes back as
        /// -1.
        /// </summary>
        public sbyte readByte() {
            sbyte __ret = readByte_mid8.CallByte(this);
            return __ret;
        }


        public double readDouble() {
            double __ret = readDouble_mid9.CallDouble(this);
            return __ret;
        }


        public long readLong() {
            long __ret = readLong_mid10.CallLong(this);
            return __ret;
        }


        public short readShort() {
            short __ret = readShort_mid11.CallShort(this);
            return __ret;
        }


        /// <summary>
        /// Returns how many bytes Java actually skipped, which can be fewer than arg0, down to 0 at
        /// end of stream.
        /// </summary>
        public int skipBytes(int arg0) {
            int __ret = skipBytes_mid12.CallInt(this, arg0);
            return __ret;
        }


        /// <summary>
        /// Reads one byte as 0 to 255, so 0xFF comes back as 255 here but as -1 from readByte.
        /// </summary>
        public int readUnsignedByte() {
            int __ret = readUnsignedByte_mid13.CallInt(this);
            return __ret;
        }


        /// <summary>
        /// Reads two bytes, high byte first, as an int from 0 to 65535; the bytes FF FE give 65534.
        /// </summary>
        public int readUnsignedShort() {
            int __ret = readUnsignedShort_mid14.CallInt(this);
            return __ret;
        }

    }

}
