/*
 * Wraps java/util/FormatterClosedException, a Java IllegalStateException subtype, resolving its
 * class and its no-argument constructor (descriptor ()V) once in the static constructor. The
 * public constructor creates a new JVM instance through that handle, and the JObject constructor
 * wraps one that already exists.
 */
namespace java.util {
    using Caffeine.Jni;

    public class FormatterClosedException : java.lang.IllegalStateException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;

        static FormatterClosedException() {
            clazz = JClass.ForName("java/util/FormatterClosedException");
            ctor0 = clazz.GetConstructor("()V");
        }

        public FormatterClosedException() : 
                base(ctor0, new object[]{}) {
        }

        protected FormatterClosedException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public FormatterClosedException(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
