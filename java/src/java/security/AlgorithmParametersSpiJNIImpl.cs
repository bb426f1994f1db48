/*
 * Gives a sealed wrapper that can be instantiated for a Java object already typed as
 * AlgorithmParametersSpi, since the abstract base cannot be instantiated from C#.
 */
using Caffeine.Jni;

namespace java.security {

    
    public sealed class AlgorithmParametersSpiJNIImpl : AlgorithmParametersSpi {
        
        
        private static readonly JClass clazz;
        
        static AlgorithmParametersSpiJNIImpl() {
            clazz = JClass.ForName("java/security/AlgorithmParametersSpi");
        }
        
        public AlgorithmParametersSpiJNIImpl(JObject other) : 
                base(other) {
        }
    }
}
