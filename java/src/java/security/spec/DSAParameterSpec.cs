/*
 * Wraps Java's DSAParameterSpec, which holds the three DSA domain parameters as BigInteger values.
 * The static constructor resolves the class, its three-argument constructor and the three getters.
 * Each getter calls Java and wraps the returned handle in a new BigInteger.
 */
using global::Caffeine.Jni;

namespace java.security.spec {
    public class DSAParameterSpec : java.lang.Object, AlgorithmParameterSpec, java.security.interfaces.DSAParams {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getG_mid0;
        private static readonly JMethod getP_mid1;
        private static readonly JMethod getQ_mid2;
        static DSAParameterSpec() {
            clazz = JClass.ForName("java/security/spec/DSAParameterSpec");
            ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
            getG_mid0 = clazz.GetMethod("getG", "()Ljava/math/BigInteger;");
            getP_mid1 = clazz.GetMethod("getP", "()Ljava/math/BigInteger;");
            getQ_mid2 = clazz.GetMethod("getQ", "()Ljava/math/BigInteger;");
        }

        /// <summary>
        /// Arguments follow the Java constructor order p, q, g, while the getters are declared in
        /// the order G, P, Q, so match them by name, not by position.
        /// </summary>
        public DSAParameterSpec(java.math.BigInteger arg0, java.math.BigInteger arg1, java.math.BigInteger arg2) : base(ctor0, new object[]{arg0, arg1, arg2}) {
        }

        protected DSAParameterSpec(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public DSAParameterSpec(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        /// <summary>
        /// Virtual so subclasses can replace it; each call builds a new BigInteger wrapper around
        /// the handle Java returns, so two calls give two separate wrapper objects.
        /// </summary>
        public virtual java.math.BigInteger getG() {
            java.math.BigInteger __fresult = new java.math.BigInteger(getG_mid0.CallObject(this));
            return __fresult;
        }

        public virtual java.math.BigInteger getP() {
            java.math.BigInteger __fresult = new java.math.BigInteger(getP_mid1.CallObject(this));
            return __fresult;
        }

        public virtual java.math.BigInteger getQ() {
            java.math.BigInteger __fresult = new java.math.BigInteger(getQ_mid2.CallObject(this));
            return __fresult;
        }
    }
}
