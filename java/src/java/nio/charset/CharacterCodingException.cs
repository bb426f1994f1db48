/*
 * Wraps Java's java.nio.charset.CharacterCodingException as an IOException proxy with a single
 * no-argument Java constructor, resolved once. The protected constructor lets subclasses pass
 * their own constructor handle and arguments.
 */
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio.charset {
    public class CharacterCodingException: java.io.IOException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static CharacterCodingException() {
            clazz = JClass.ForName("java/nio/charset/CharacterCodingException");
            ctor0 = clazz.GetConstructor("()V");
        }
        public CharacterCodingException(): base(ctor0) {}
        protected CharacterCodingException(JConstructor ctr, params object[] args): base(ctr, args) {}
        public CharacterCodingException(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
