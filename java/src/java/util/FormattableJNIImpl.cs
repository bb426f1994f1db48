/*
 * Proxy for a Java object that implements Formattable, used when such an object arrives from Java.
 * formatTo is forwarded with the formatter, flags, width and precision.
 */
using Caffeine.Jni;

namespace java.util {
    public sealed class FormattableJNIImpl : java.lang.Object, Formattable {
        private static readonly JClass clazz;
        private static readonly JMethod formatTo_mid0;

        static FormattableJNIImpl() {
            clazz = JClass.ForName("java/util/Formattable");
            formatTo_mid0 = clazz.GetMethod("formatTo", "(Ljava/util/Formatter;III)V");
        }

        public FormattableJNIImpl(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// In Java, a width or precision of -1 means none was given; the flags are a bit mask.
        /// </summary>
        public void formatTo(Formatter arg0, int arg1, int arg2, int arg3) {
            formatTo_mid0.CallVoid(this, new object[4]{arg0, arg1, arg2, arg3});
        }
    }
}
