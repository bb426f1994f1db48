/*
 * Holds a handle to the Java SecuritySupport class of the stream package; no methods are resolved,
 * so a wrapper can only be built or passed along.
 */
using Caffeine.Jni;
using java.lang;

namespace javax.xml.stream {
    internal class SecuritySupport : java.lang.Object {
        private static readonly JClass clazz;
        static SecuritySupport() {
            clazz = JClass.ForName("javax/xml/stream/SecuritySupport");
        }
        protected SecuritySupport(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public SecuritySupport(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
