/*
 * Mirrors java/security/spec/ECParameterSpec. A C# caller builds the Java object from a curve, a
 * generator point, an order and a cofactor, then reads those parts back through getters that
 * forward to Java. The static constructor caches the class, the constructor and four method
 * handles once. Reference results are wrapped anew on every call, while the cofactor comes back as
 * a plain int.
 */
using Caffeine.Jni;

namespace java.security.spec {

    
    public class ECParameterSpec : java.lang.Object, AlgorithmParameterSpec {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JMethod getGenerator_mid0;
        
        
        private static readonly JMethod getOrder_mid1;
        
        
        private static readonly JMethod getCofactor_mid2;
        
        
        private static readonly JMethod getCurve_mid3;
        
        
        static ECParameterSpec() {
            clazz = JClass.ForName("java/security/spec/ECParameterSpec");
            // The descriptor lists the parameters in the same order as the C# constructor and ends
            // with "I" for the int cofactor.
            ctor0 = clazz.GetConstructor("(Ljava/security/spec/EllipticCurve;Ljava/security/spec/ECPoint;Ljava/math/BigInteger;I)V");
            getGenerator_mid0 = clazz.GetMethod("getGenerator", "()Ljava/security/spec/ECPoint;");
            getOrder_mid1 = clazz.GetMethod("getOrder", "()Ljava/math/BigInteger;");
            getCofactor_mid2 = clazz.GetMethod("getCofactor", "()I");
            getCurve_mid3 = clazz.GetMethod("getCurve", "()Ljava/security/spec/EllipticCurve;");
        }
        
        public ECParameterSpec(EllipticCurve arg0, ECPoint arg1, java.math.BigInteger arg2, int arg3) : 
                base(ctor0, arg0, arg1, arg2, arg3) {
        }
        
        protected ECParameterSpec(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ECParameterSpec(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual ECPoint getGenerator() {
            // Each call creates a new ECPoint wrapper, so two calls return distinct C# objects.
            return new ECPoint(getGenerator_mid0.CallObject(this));
        }
        
        public virtual java.math.BigInteger getOrder() {
            return new java.math.BigInteger(getOrder_mid1.CallObject(this));
        }
        
        public virtual int getCofactor() {
            return getCofactor_mid2.CallInt(this);
        }
        
        public virtual EllipticCurve getCurve() {
            return new EllipticCurve(getCurve_mid3.CallObject(this));
        }
    }
}
