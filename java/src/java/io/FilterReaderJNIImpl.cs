/*
 * Sealed concrete wrapper that lets an existing Java FilterReader reference be held through the
 * FilterReader type.
 */
namespace java.io {
    public sealed class FilterReaderJNIImpl : FilterReader {
        private static readonly Caffeine.Jni.JClass clazz;

        static FilterReaderJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/FilterReader");
        }

        public FilterReaderJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
    }
}
