/*
 * Wraps java.security.spec.MGF1ParameterSpec, the parameter set that names the digest used by the
 * MGF1 mask generation function. The static constructor resolves one constructor and one getter.
 * Building an instance creates the Java object, and getDigestAlgorithm reads the stored name back.
 */
using System;
using Caffeine.Jni;

namespace java.security.spec
{
    public class MGF1ParameterSpec : java.lang.Object, AlgorithmParameterSpec
    {
        /// <summary>
        /// Takes the digest algorithm name, such as SHA-256; Java throws NullPointerException for
        /// null.
        /// </summary>
        public MGF1ParameterSpec (java.lang.String arg0)
            : base(ctor0, new object[] { arg0 })
        {
        }
        protected MGF1ParameterSpec (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        public MGF1ParameterSpec (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        

        private static readonly JConstructor ctor0;

        

        

        private static readonly JMethod getDigestAlgorithm_mid0;

        
        /// <summary>
        /// Returns the name given at construction, wrapped in a new java.lang.String proxy.
        /// </summary>
        public virtual java.lang.String getDigestAlgorithm ()
        {
            var ret = new java.lang.String (getDigestAlgorithm_mid0.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Resolves the constructor and getter handles by JNI signature before first use.
        /// </summary>
        static MGF1ParameterSpec()
        {
            clazz = JClass.ForName("java/security/spec/MGF1ParameterSpec");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getDigestAlgorithm_mid0 = clazz.GetMethod("getDigestAlgorithm", "()Ljava/lang/String;");
        }

        
    }
}
