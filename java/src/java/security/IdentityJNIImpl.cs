/*
 * Lets an existing Java java/security/Identity object be held as the .NET Identity type; it can
 * only wrap existing references.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.security;

namespace java.security
{
    public sealed class IdentityJNIImpl : Identity
    {
        private readonly static JClass clazz;
        static IdentityJNIImpl()
        {
            clazz = JClass.ForName("java/security/Identity");
        }
        public IdentityJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
    }
}
