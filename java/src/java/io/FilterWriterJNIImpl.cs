/*
 * Sealed concrete subclass of the abstract FilterWriter, used to wrap an existing Java
 * FilterWriter reference.
 */
namespace java.io {
    public sealed class FilterWriterJNIImpl : FilterWriter {
        private static readonly Caffeine.Jni.JClass clazz;

        static FilterWriterJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/FilterWriter");
        }

        public FilterWriterJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
    }
}
