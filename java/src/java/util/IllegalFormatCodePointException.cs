/*
 * Proxy for the Java exception that reports a character value that is not a valid Unicode code
 * point. Its single int constructor and two accessors are resolved once and forwarded.
 */
using Caffeine.Jni;

namespace java.util {
    public class IllegalFormatCodePointException : IllegalFormatException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getCodePoint_mid0;
        private static readonly JMethod getMessage_mid1;

        static IllegalFormatCodePointException() {
            clazz = JClass.ForName("java/util/IllegalFormatCodePointException");
            ctor0 = clazz.GetConstructor("(I)V");
            getCodePoint_mid0 = clazz.GetMethod("getCodePoint", "()I");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }

        /// <summary>
        /// The int is the rejected code point. For example, 0x110000 is one past the Unicode
        /// maximum of 0x10FFFF and is therefore invalid.
        /// </summary>
        public IllegalFormatCodePointException(int arg0) : base(ctor0, new object[]{(object)arg0}) {}

        protected IllegalFormatCodePointException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public IllegalFormatCodePointException(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Returns the value given at construction, read back from the Java object.
        /// </summary>
        public virtual int getCodePoint() {
            int ret = getCodePoint_mid0.CallInt(this, new object[0]);
            return ret;
        }

        public override java.lang.String getMessage() {
            java.lang.String ret = new java.lang.String(getMessage_mid1.CallObject(this, new object[0]));
            return ret;
        }
    }
}
