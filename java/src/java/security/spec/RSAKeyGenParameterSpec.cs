/*
 * Wraps java.security.spec.RSAKeyGenParameterSpec, so C# can build one from a key size and a
 * public exponent and read both back. The constructor handle and the two getters are resolved in
 * the static constructor. The getters call Java each time, and the exponent is wrapped in a new
 * BigInteger.
 */
using Caffeine.Jni;
using java.lang;
namespace java.security.spec {
    public class RSAKeyGenParameterSpec : Object, AlgorithmParameterSpec {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getPublicExponent_mid0;
        private static readonly JMethod getKeysize_mid1;
        static RSAKeyGenParameterSpec() {
            clazz = JClass.ForName("java/security/spec/RSAKeyGenParameterSpec");
            ctor0 = clazz.GetConstructor("(ILjava/math/BigInteger;)V");
            getPublicExponent_mid0 = clazz.GetMethod("getPublicExponent", "()Ljava/math/BigInteger;");
            getKeysize_mid1 = clazz.GetMethod("getKeysize", "()I");
        }
        /// <summary>
        /// arg0 is the int key size and arg1 the BigInteger public exponent, in the order given by
        /// the (ILjava/math/BigInteger;)V descriptor.
        /// </summary>
        public RSAKeyGenParameterSpec(int arg0, java.math.BigInteger arg1)
            : base(ctor0, arg0, arg1) { }
        protected RSAKeyGenParameterSpec(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public RSAKeyGenParameterSpec(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public virtual java.math.BigInteger getPublicExponent() {
            java.math.BigInteger ret = new java.math.BigInteger(getPublicExponent_mid0.CallObject(this));
            return ret;
        }
        public virtual int getKeysize() {
            int ret = getKeysize_mid1.CallInt(this);
            return ret;
        }
    }
}
