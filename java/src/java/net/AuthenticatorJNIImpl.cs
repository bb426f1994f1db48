/*
 * A concrete subclass that lets a Java authenticator reference be wrapped, since the abstract base
 * cannot be instantiated in C#.
 */
using Caffeine;
using Caffeine.Jni;

namespace java.net
{
    public sealed class AuthenticatorJNIImpl : Authenticator
    {
        private static readonly JClass clazz;
        static AuthenticatorJNIImpl()
        {
            clazz = JClass.ForName("java/net/Authenticator");
        }
        public AuthenticatorJNIImpl(JObject other): base(other)
        {
        }
    }
}
