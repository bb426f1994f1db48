/*
 * Proxy for the Java exception raised when a format flag does not fit a conversion. The static
 * constructor resolves its one constructor and three accessors once, and each C# member forwards
 * to the matching Java member.
 */
using Caffeine.Jni;

namespace java.util {
    public class FormatFlagsConversionMismatchException : IllegalFormatException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getFlags_mid0;
        private static readonly JMethod getConversion_mid1;
        private static readonly JMethod getMessage_mid2;

        static FormatFlagsConversionMismatchException() {
            clazz = JClass.ForName("java/util/FormatFlagsConversionMismatchException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;C)V");
            getFlags_mid0 = clazz.GetMethod("getFlags", "()Ljava/lang/String;");
            getConversion_mid1 = clazz.GetMethod("getConversion", "()C");
            getMessage_mid2 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }

        /// <summary>
        /// The descriptor (Ljava/lang/String;C)V takes the flag string and the conversion
        /// character, with the char boxed into the argument array. For example, the flag "#" with
        /// conversion 'd' is such a mismatch.
        /// </summary>
        public FormatFlagsConversionMismatchException(java.lang.String arg0, char arg1) : base(ctor0, new object[]{arg0, (object)arg1}) {}

        protected FormatFlagsConversionMismatchException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public FormatFlagsConversionMismatchException(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Returns the flag string given at construction, read back from the Java object as a new
        /// string proxy.
        /// </summary>
        public virtual java.lang.String getFlags() {
            java.lang.String ret = new java.lang.String(getFlags_mid0.CallObject(this, new object[0]));
            return ret;
        }

        public virtual char getConversion() {
            char ret = getConversion_mid1.CallChar(this, new object[0]);
            return ret;
        }

        /// <summary>
        /// The message text is built by Java from the stored flags and conversion.
        /// </summary>
        public override java.lang.String getMessage() {
            java.lang.String ret = new java.lang.String(getMessage_mid2.CallObject(this, new object[0]));
            return ret;
        }
    }
}
