/*
 * Wraps an existing Java javax.naming.NamingSecurityException reference, resolving the Java class
 * when the type is first used.
 */
namespace javax.naming {
    public sealed class NamingSecurityExceptionJNIImpl : NamingSecurityException {
        private static readonly Caffeine.Jni.JClass clazz;

        static NamingSecurityExceptionJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/NamingSecurityException");
        }

        public NamingSecurityExceptionJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
    }
}
