/*
 * Binds this abstract C# type to the Java class java/security/AlgorithmParametersSpi. The static
 * constructor looks up the class and its no-argument constructor once. Subclasses then either
 * create a new Java object through that constructor or wrap an existing reference.
 */
using Caffeine.Jni;

namespace java.security {

    
    public abstract class AlgorithmParametersSpi : java.lang.Object {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        /// <summary>
        /// If either lookup throws, C# fails the type initializer and reports
        /// TypeInitializationException on this use and on every later use of the type.
        /// </summary>
        static AlgorithmParametersSpi() {
            clazz = JClass.ForName("java/security/AlgorithmParametersSpi");
            ctor0 = clazz.GetConstructor("()V");
        }
        
        public AlgorithmParametersSpi() : 
                base(ctor0) {
        }
        
        protected AlgorithmParametersSpi(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public AlgorithmParametersSpi(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
