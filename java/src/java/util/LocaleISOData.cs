/*
 * Wraps java/util/LocaleISOData and resolves only its class handle. It has no methods and no
 * public constructor that creates an instance, so it can only hold an existing JVM reference or
 * serve as a base class.
 */
namespace java.util {
    using Caffeine.Jni;

    internal class LocaleISOData : java.lang.Object {
        private static readonly JClass clazz;

        static LocaleISOData() {
            clazz = JClass.ForName("java/util/LocaleISOData");
        }

        protected LocaleISOData(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public LocaleISOData(JObject other) : base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
