/*
 * Exposes java/security/spec/RSAPrivateKeySpec, a KeySpec built from two BigIntegers. The static
 * constructor resolves the two-argument constructor and the getModulus and getPrivateExponent
 * methods. Each getter forwards to its handle and wraps the result as a java.math.BigInteger.
 */
using System;
using Caffeine.Jni;
namespace java.security.spec
{

    // ==================================================================
    // RSAPrivateKeySpec
    // ==================================================================
    public partial class RSAPrivateKeySpec : java.lang.Object, KeySpec
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getModulus_mid0;
        private static readonly JMethod getPrivateExponent_mid1;

        static RSAPrivateKeySpec()
        {
            clazz = JClass.ForName("java/security/spec/RSAPrivateKeySpec");
            ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
            getModulus_mid0 = clazz.GetMethod("getModulus", "()Ljava/math/BigInteger;");
            getPrivateExponent_mid1 = clazz.GetMethod("getPrivateExponent", "()Ljava/math/BigInteger;");
        }

        /// <summary>
        /// Both arguments are BigInteger, so the JNI signature alone does not tell them apart; the
        /// order at the call site decides which value the Java constructor receives first.
        /// </summary>
        public RSAPrivateKeySpec(java.math.BigInteger arg0, java.math.BigInteger arg1) : base(ctor0, arg0, arg1)
        {
        }

        protected RSAPrivateKeySpec(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public RSAPrivateKeySpec(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.math.BigInteger getModulus()
        {
            // The returned reference is wrapped anew on each call rather than cached.
            java.math.BigInteger result = new java.math.BigInteger(getModulus_mid0.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getPrivateExponent()
        {
            java.math.BigInteger result = new java.math.BigInteger(getPrivateExponent_mid1.CallObject(this));
            return result;
        }

    }
}
