/*
 * Exposes the Java InvalidObjectException to C#. The public string constructor creates a new Java
 * exception through its "(Ljava/lang/String;)V" handle. The other two constructors let a subclass
 * supply its own handle or wrap an existing reference.
 */
namespace java.io {
    public class InvalidObjectException : ObjectStreamException {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;

        static InvalidObjectException() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/InvalidObjectException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public InvalidObjectException(java.lang.String arg0) : base(ctor0, new object[] { arg0 }) {
        }

        protected InvalidObjectException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public InvalidObjectException(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }
    }
}
