/*
 * Concrete proxy for Java maps typed only as AbstractMap. It wraps an existing Java object and
 * fills in the abstract entrySet with a JNI call to the Java method, wrapping the Set result in
 * SetJNIImpl.
 */
using Caffeine.Jni;

namespace java.util {
    public sealed class AbstractMapJNIImpl : AbstractMap {
        private static readonly JClass clazz;
        private static readonly JMethod entrySet_mid7;

        static AbstractMapJNIImpl() {
            clazz = JClass.ForName("java/util/AbstractMap");
            entrySet_mid7 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
        }

        public AbstractMapJNIImpl(JObject other) : base(other) {}

        public override Set entrySet() {
            SetJNIImpl ret = new SetJNIImpl(entrySet_mid7.CallObject(this, new object[0]));
            return ret;
        }
    }
}
