/*
 * Mirrors java/security/spec/RSAPrivateCrtKeySpec on top of the RSAPrivateKeySpec wrapper. The C#
 * constructor forwards eight BigInteger values to the Java constructor, and six getters read the
 * extra components back. The static constructor resolves every handle once. Each getter calls its
 * Java method and wraps the result in a new java.math.BigInteger wrapper. The class has no
 * instance fields of its own, so every read goes to Java.
 */
using Caffeine.Jni;

namespace java.security.spec {

    
    public class RSAPrivateCrtKeySpec : RSAPrivateKeySpec {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JMethod getPublicExponent_mid0;
        
        
        private static readonly JMethod getCrtCoefficient_mid1;
        
        
        private static readonly JMethod getPrimeExponentP_mid2;
        
        
        private static readonly JMethod getPrimeExponentQ_mid3;
        
        
        private static readonly JMethod getPrimeP_mid4;
        
        
        private static readonly JMethod getPrimeQ_mid5;
        
        
        static RSAPrivateCrtKeySpec() {
            clazz = JClass.ForName("java/security/spec/RSAPrivateCrtKeySpec");
            // This single descriptor lists eight BigInteger parameters, the same number the C#
            // constructor passes.
            ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
            // The numeric suffixes on these handle names follow lookup order, not the order of the
            // constructor's arguments.
            getPublicExponent_mid0 = clazz.GetMethod("getPublicExponent", "()Ljava/math/BigInteger;");
            getCrtCoefficient_mid1 = clazz.GetMethod("getCrtCoefficient", "()Ljava/math/BigInteger;");
            getPrimeExponentP_mid2 = clazz.GetMethod("getPrimeExponentP", "()Ljava/math/BigInteger;");
            getPrimeExponentQ_mid3 = clazz.GetMethod("getPrimeExponentQ", "()Ljava/math/BigInteger;");
            getPrimeP_mid4 = clazz.GetMethod("getPrimeP", "()Ljava/math/BigInteger;");
            getPrimeQ_mid5 = clazz.GetMethod("getPrimeQ", "()Ljava/math/BigInteger;");
        }
        
        /// <summary>
        /// Arguments reach the Java constructor strictly by position. All eight share one type, so
        /// the compiler cannot catch two of them swapped.
        /// </summary>
        public RSAPrivateCrtKeySpec(java.math.BigInteger arg0, java.math.BigInteger arg1, java.math.BigInteger arg2, java.math.BigInteger arg3, java.math.BigInteger arg4, java.math.BigInteger arg5, java.math.BigInteger arg6, java.math.BigInteger arg7) : 
                base(ctor0, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7) {
        }
        
        protected RSAPrivateCrtKeySpec(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public RSAPrivateCrtKeySpec(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Reads the value from the Java object on each call, and nothing is cached in C#.
        /// </summary>
        public virtual java.math.BigInteger getPublicExponent() {
            return new java.math.BigInteger(getPublicExponent_mid0.CallObject(this));
        }
        
        /// <summary>
        /// Like the other getters, this returns a new wrapper on each call, so repeated calls give
        /// distinct C# objects.
        /// </summary>
        public virtual java.math.BigInteger getCrtCoefficient() {
            return new java.math.BigInteger(getCrtCoefficient_mid1.CallObject(this));
        }
        
        public virtual java.math.BigInteger getPrimeExponentP() {
            return new java.math.BigInteger(getPrimeExponentP_mid2.CallObject(this));
        }
        
        public virtual java.math.BigInteger getPrimeExponentQ() {
            return new java.math.BigInteger(getPrimeExponentQ_mid3.CallObject(this));
        }
        
        public virtual java.math.BigInteger getPrimeP() {
            return new java.math.BigInteger(getPrimeP_mid4.CallObject(this));
        }
        
        public virtual java.math.BigInteger getPrimeQ() {
            return new java.math.BigInteger(getPrimeQ_mid5.CallObject(this));
        }
    }
}
