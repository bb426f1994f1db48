/*
 * Lets an existing Java java/security/Provider object be held as the .NET Provider type by
 * wrapping its reference.
 */
using Caffeine.Jni;
using java.io;

namespace java.security
{
    public sealed class ProviderJNIImpl : Provider
    {
        private readonly static JClass clazz;
        static ProviderJNIImpl()
        {
            clazz = JClass.ForName("java/security/Provider");
        }
        public ProviderJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
    }
}
