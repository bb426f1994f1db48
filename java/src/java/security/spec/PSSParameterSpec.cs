/*
 * Wraps java.security.spec.PSSParameterSpec, the parameter set for RSA-PSS signatures. The static
 * constructor resolves two constructors and five getters. One constructor takes only a salt
 * length; the other sets every field. Each getter calls its handle on the wrapped object and
 * returns an int directly or wraps an object result in a proxy.
 */
using System;
using Caffeine.Jni;

namespace java.security.spec
{
    public class PSSParameterSpec : java.lang.Object, AlgorithmParameterSpec
    {
        /// <summary>
        /// Sets only the salt length. Java fills in defaults for the other fields and throws
        /// IllegalArgumentException for a negative length.
        /// </summary>
        public PSSParameterSpec (int arg0)
            : base(ctor0, new object[] { arg0 })
        {
        }
        /// <summary>
        /// Arguments are, in order, the digest name, the mask generation function name, its
        /// parameters, the salt length and the trailer field. Java rejects a negative salt length
        /// or trailer field with IllegalArgumentException.
        /// </summary>
        public PSSParameterSpec (java.lang.String arg0, java.lang.String arg1, java.security.spec.AlgorithmParameterSpec arg2, int arg3, int arg4)
            : base(ctor1, new object[] { arg0, arg1, arg2, arg3, arg4 })
        {
        }
        protected PSSParameterSpec (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        public PSSParameterSpec (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        

        private static readonly JConstructor ctor0, ctor1;

        

        

        private static readonly JMethod getDigestAlgorithm_mid0, getMGFAlgorithm_mid1, getMGFParameters_mid2, getSaltLength_mid3, getTrailerField_mid4;

        
        public virtual java.lang.String getDigestAlgorithm ()
        {
            var ret = new java.lang.String (getDigestAlgorithm_mid0.CallObject(this));
            return ret;
        }
        public virtual java.lang.String getMGFAlgorithm ()
        {
            var ret = new java.lang.String (getMGFAlgorithm_mid1.CallObject(this));
            return ret;
        }
        /// <summary>
        /// The interface result is wrapped in AlgorithmParameterSpecJNIImpl, for example holding an
        /// MGF1ParameterSpec.
        /// </summary>
        public virtual java.security.spec.AlgorithmParameterSpec getMGFParameters ()
        {
            var ret = new AlgorithmParameterSpecJNIImpl (getMGFParameters_mid2.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Salt length in bytes, read as an int with no wrapping.
        /// </summary>
        public virtual int getSaltLength ()
        {
            var ret = getSaltLength_mid3.CallInt(this);
            return ret;
        }
        /// <summary>
        /// Trailer field value as an int.
        /// </summary>
        public virtual int getTrailerField ()
        {
            var ret = getTrailerField_mid4.CallInt(this);
            return ret;
        }

        /// <summary>
        /// The two constructor signatures differ, so each handle matches exactly one overload.
        /// </summary>
        static PSSParameterSpec()
        {
            clazz = JClass.ForName("java/security/spec/PSSParameterSpec");
            ctor0 = clazz.GetConstructor("(I)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/security/spec/AlgorithmParameterSpec;II)V");
            getDigestAlgorithm_mid0 = clazz.GetMethod("getDigestAlgorithm", "()Ljava/lang/String;");
            getMGFAlgorithm_mid1 = clazz.GetMethod("getMGFAlgorithm", "()Ljava/lang/String;");
            getMGFParameters_mid2 = clazz.GetMethod("getMGFParameters", "()Ljava/security/spec/AlgorithmParameterSpec;");
            getSaltLength_mid3 = clazz.GetMethod("getSaltLength", "()I");
            getTrailerField_mid4 = clazz.GetMethod("getTrailerField", "()I");
        }

        
    }
}
