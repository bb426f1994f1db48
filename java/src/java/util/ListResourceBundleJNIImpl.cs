/*
 * Concrete sealed type for wrapping an existing JVM ListResourceBundle reference, because
 * ListResourceBundle is abstract in C#.
 */
namespace java.util {
    using Caffeine.Jni;

    public sealed class ListResourceBundleJNIImpl : ListResourceBundle {
        private static readonly JClass clazz;

        static ListResourceBundleJNIImpl() {
            clazz = JClass.ForName("java/util/ListResourceBundle");
        }

        public ListResourceBundleJNIImpl(JObject other) : base(other) {
        }
    }
}
