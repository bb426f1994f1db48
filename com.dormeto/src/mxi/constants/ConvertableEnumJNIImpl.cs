/*
 * Wraps a Java object that implements the ConvertableEnum interface so C# code can call its
 * byteValue and parseByte methods over JNI. The static constructor looks up the interface class
 * and both method IDs once, and each call then runs them against the wrapped reference.
 */
namespace com.dormeto.mxi.constants {
    public sealed class ConvertableEnumJNIImpl : java.lang.Object, ConvertableEnum {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod byteValue_mid0;
        private static readonly Caffeine.Jni.JMethod parseByte_mid1;
        static ConvertableEnumJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/mxi/constants/ConvertableEnum");
            byteValue_mid0 = clazz.GetMethod("byteValue", "()B");
            parseByte_mid1 = clazz.GetMethod("parseByte", "(B)Lcom/dormeto/mxi/constants/ConvertableEnum;");
        }
        public ConvertableEnumJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Returns sbyte because the JNI signature "()B" yields a signed Java byte, which ranges
        /// from -128 to 127.
        /// </summary>
        public sbyte byteValue() {
            sbyte result = byteValue_mid0.CallByte((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
        /// <summary>
        /// Whatever the Java method returns is wrapped in a new ConvertableEnumJNIImpl, whatever
        /// its actual Java class.
        /// </summary>
        public ConvertableEnum parseByte(byte arg0) {
            Caffeine.Jni.JMethod method = parseByte_mid1;
            ConvertableEnumJNIImpl self = this;
            ConvertableEnumJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new ConvertableEnumJNIImpl(method.CallObject((Caffeine.Jni.JObject)self, args));
            return result;
        }
    }
}
