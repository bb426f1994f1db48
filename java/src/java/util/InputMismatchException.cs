/*
 * Wraps java/util/InputMismatchException, which derives from the wrapped NoSuchElementException.
 * The static constructor caches two constructor handles, one taking no arguments and one taking a
 * String message. Each public constructor passes its handle and arguments down the base chain, and
 * the JObject constructor wraps an existing JVM instance.
 */
namespace java.util {
    using Caffeine.Jni;

    public class InputMismatchException : NoSuchElementException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static InputMismatchException() {
            clazz = JClass.ForName("java/util/InputMismatchException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public InputMismatchException() : 
                base(ctor0, new object[]{}) {
        }

        public InputMismatchException(java.lang.String arg0) : 
                base(ctor1, new object[]{arg0}) {
        }

        protected InputMismatchException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public InputMismatchException(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
