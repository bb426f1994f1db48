/*
 * Concrete wrapper that lets an existing Java MessageDigestSpi object be held as the .NET
 * MessageDigestSpi type, since that abstract type cannot be instantiated.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.nio;
using java.security;

namespace java.security
{
    public sealed class MessageDigestSpiJNIImpl : MessageDigestSpi
    {
        private readonly static JClass clazz;
        static MessageDigestSpiJNIImpl()
        {
            clazz = JClass.ForName("java/security/MessageDigestSpi");
        }
        public MessageDigestSpiJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
    }
}
