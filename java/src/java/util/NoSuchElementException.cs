/*
 * Wraps java/util/NoSuchElementException, a Java RuntimeException subtype, caching handles for its
 * no-argument and String-message constructors in the static constructor. The public constructors
 * create new JVM instances through those handles. The protected constructor lets subclasses such
 * as InputMismatchException pass their own handle, and the JObject constructor wraps an existing
 * instance.
 */
namespace java.util {
    using Caffeine.Jni;

    public class NoSuchElementException : java.lang.RuntimeException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static NoSuchElementException() {
            clazz = JClass.ForName("java/util/NoSuchElementException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public NoSuchElementException() : 
                base(ctor0, new object[]{}) {
        }

        public NoSuchElementException(java.lang.String arg0) : 
                base(ctor1, new object[]{arg0}) {
        }

        protected NoSuchElementException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public NoSuchElementException(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
