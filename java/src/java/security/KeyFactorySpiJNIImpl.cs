namespace java.security
{
    using Caffeine.Jni;

    /// <summary>
    /// Sealed concrete wrapper that lets a Java KeyFactorySpi reference be held as the abstract C#
    /// type.
    /// </summary>
    public sealed class KeyFactorySpiJNIImpl : KeyFactorySpi
    {
        static readonly JClass clazz = JClass.ForName("java/security/KeyFactorySpi");

        public KeyFactorySpiJNIImpl(JObject other) : base(other)
        {
        }
    }
}
