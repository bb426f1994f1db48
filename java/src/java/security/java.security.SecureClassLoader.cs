/*
 * Wraps java.security.SecureClassLoader, which sits between ClassLoader and URLClassLoader. It
 * resolves only its class handle, adds no methods, and carries constructor IDs from URLClassLoader
 * up to ClassLoader.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.security
{
    public class SecureClassLoader : java.lang.ClassLoader
    {
        private static readonly JClass clazz;

        static SecureClassLoader()
        {
            clazz = JClass.ForName("java/security/SecureClassLoader");
        }

        protected SecureClassLoader(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public SecureClassLoader(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
