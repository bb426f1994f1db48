/*
 * Exposes the Java RSAPublicKeySpec class to C#: a static constructor resolves the class, its
 * two-BigInteger constructor and both getters once, and each instance member forwards through
 * those cached handles to the wrapped Java object. The public constructor creates a new Java spec
 * from a modulus and a public exponent, while the JObject constructor adopts an existing Java
 * reference.
 */
using Caffeine.Jni;

namespace java.security.spec
{
    public class RSAPublicKeySpec : java.lang.Object, KeySpec
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getModulus_mid0;
        private static readonly JMethod getPublicExponent_mid1;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static RSAPublicKeySpec()
        {
            clazz = JClass.ForName("java/security/spec/RSAPublicKeySpec");
            // The descriptor lists the parameters in Java order, modulus then exponent, so the C#
            // constructor must pass its arguments in that same order.
            ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
            getModulus_mid0 = clazz.GetMethod("getModulus", "()Ljava/math/BigInteger;");
            getPublicExponent_mid1 = clazz.GetMethod("getPublicExponent", "()Ljava/math/BigInteger;");
        }
        public RSAPublicKeySpec(java.math.BigInteger arg0, java.math.BigInteger arg1) : base(ctor0, arg0, arg1) { }
        protected RSAPublicKeySpec(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public RSAPublicKeySpec(JObject other) : base(other) { }
        public virtual java.math.BigInteger getModulus()
        {
            var _method = getModulus_mid0;
            var _self = this;
            java.math.BigInteger _result;
            _result = new java.math.BigInteger(_method.CallObject(_self));
            return _result;
        }
        public virtual java.math.BigInteger getPublicExponent()
        {
            var _method = getPublicExponent_mid1;
            var _self = this;
            java.math.BigInteger _result;
            _result = new java.math.BigInteger(_method.CallObject(_self));
            return _result;
        }
    }
}
