/*
 * Wraps Java's SecureRandomSpi. The abstract class binds the Java no-argument constructor and lets
 * subclasses pass a different constructor ID. The sealed JNIImpl class only adopts an existing
 * Java reference of that type.
 */
using java.lang;
using Caffeine.Jni;

namespace java.security 
{
    public abstract class SecureRandomSpi : java.lang.Object, java.io.Serializable    
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static SecureRandomSpi()
        {
            clazz = JClass.ForName("java/security/SecureRandomSpi");
            ctor0 = clazz.GetConstructor("()V");
        }
        public SecureRandomSpi() : base(ctor0)
        {
        }
        protected SecureRandomSpi(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public SecureRandomSpi(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }

    /// <summary>
    /// Concrete, so that references typed as the abstract SecureRandomSpi can still be wrapped. It
    /// resolves the same Java class as its base.
    /// </summary>
    sealed public class SecureRandomSpiJNIImpl : SecureRandomSpi    
    {
        static readonly JClass clazz;
        static SecureRandomSpiJNIImpl()
        {
            clazz = JClass.ForName("java/security/SecureRandomSpi");
        }
        public SecureRandomSpiJNIImpl(JObject other) : base(other)
        {
        }
    }
}
