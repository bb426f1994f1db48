/*
 * Exposes the Java javax.naming.directory.InvalidAttributeValueException to C# as a
 * NamingException subclass. The two public constructors create a new Java object through a cached
 * constructor handle, and the JObject constructor wraps a reference that already exists.
 */
namespace javax.naming.directory {
    public class InvalidAttributeValueException : NamingException {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;

        static InvalidAttributeValueException() {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/directory/InvalidAttributeValueException");
            // The constructor handles are chosen by descriptor alone: the first takes one string,
            // and ()V takes nothing.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }

        public InvalidAttributeValueException(java.lang.String arg0) : base(ctor0, new object[] { arg0 }) {
        }

        public InvalidAttributeValueException() : base(ctor1, new object[0]) {
        }

        /// <summary>
        /// Lets subclasses pass their own constructor handle and arguments down to the base, which
        /// creates the Java object.
        /// </summary>
        protected InvalidAttributeValueException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public InvalidAttributeValueException(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
