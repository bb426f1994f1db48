/*
 * Sealed concrete wrapper that holds a Java Signer reference as the abstract C# Signer.
 */
namespace java.security
{
    using Caffeine.Jni;

    public sealed class SignerJNIImpl : Signer
    {
        static readonly JClass clazz = JClass.ForName("java/security/Signer");

        public SignerJNIImpl(JObject other) : base(other)
        {
        }
    }
}
