/*
 * Sealed wrapper that adopts an existing Java SignatureSpi reference handed back through JNI; it
 * never creates a Java object.
 */
using Caffeine.Jni;

namespace java.security 
{    
    sealed public class SignatureSpiJNIImpl : SignatureSpi        
    {
        static readonly JClass clazz;
        static SignatureSpiJNIImpl()
        {
            clazz = JClass.ForName("java/security/SignatureSpi");
        }
        public SignatureSpiJNIImpl(JObject other) : base(other)
        {
        }
    }
}
