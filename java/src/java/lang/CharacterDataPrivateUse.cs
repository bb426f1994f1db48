/*
 * Wraps the Java class java/lang/CharacterDataPrivateUse: the static constructor looks the class
 * up once by its JNI slash-separated name, and the constructors pass a constructor handle or an
 * existing JObject to the base class.
 */
using Caffeine.Jni;

namespace java.lang
{
    internal class CharacterDataPrivateUse : CharacterData
    {
        private static readonly JClass clazz;

        static CharacterDataPrivateUse()
        {
            clazz = JClass.ForName(/*NOXLATE*/"java/lang/CharacterDataPrivateUse");
        }
        protected CharacterDataPrivateUse(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public CharacterDataPrivateUse(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
