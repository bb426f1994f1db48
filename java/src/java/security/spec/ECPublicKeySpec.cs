/*
 * Wraps Java's ECPublicKeySpec, which pairs a public point with its curve parameters. It either
 * creates the Java object from an ECPoint and an ECParameterSpec or wraps an existing one, and its
 * two getters return new wrappers around the Java results.
 */
using global::Caffeine.Jni;

namespace java.security.spec {
    public class ECPublicKeySpec : java.lang.Object, KeySpec {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getParams_mid0;
        private static readonly JMethod getW_mid1;
        static ECPublicKeySpec() {
            clazz = JClass.ForName("java/security/spec/ECPublicKeySpec");
            ctor0 = clazz.GetConstructor("(Ljava/security/spec/ECPoint;Ljava/security/spec/ECParameterSpec;)V");
            getParams_mid0 = clazz.GetMethod("getParams", "()Ljava/security/spec/ECParameterSpec;");
            getW_mid1 = clazz.GetMethod("getW", "()Ljava/security/spec/ECPoint;");
        }

        /// <summary>
        /// The point comes first and the curve parameters second, matching the descriptor
        /// "(Ljava/security/spec/ECPoint;Ljava/security/spec/ECParameterSpec;)V".
        /// </summary>
        public ECPublicKeySpec(ECPoint arg0, ECParameterSpec arg1) : base(ctor0, new object[]{arg0, arg1}) {
        }

        protected ECPublicKeySpec(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public ECPublicKeySpec(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        public virtual ECParameterSpec getParams() {
            ECParameterSpec __fresult = new ECParameterSpec(getParams_mid0.CallObject(this));
            return __fresult;
        }

        /// <summary>
        /// Returns the public point W of the key.
        /// </summary>
        public virtual ECPoint getW() {
            ECPoint __fresult = new ECPoint(getW_mid1.CallObject(this));
            return __fresult;
        }
    }
}
