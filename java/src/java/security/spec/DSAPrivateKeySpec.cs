/*
 * Binds java/security/spec/DSAPrivateKeySpec, a KeySpec holding four BigInteger values. The static
 * constructor resolves one constructor that takes four BigIntegers, plus four getters. The public
 * constructor passes its arguments through in the order given. Each getter calls its Java method
 * on this object and wraps the returned reference in a new java.math.BigInteger. The getters are
 * virtual, so a subclass can replace them.
 */
using System;
using Caffeine.Jni;
namespace java.security.spec
{

    // ==================================================================
    // DSAPrivateKeySpec
    // ==================================================================
    public partial class DSAPrivateKeySpec : java.lang.Object, KeySpec
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getX_mid0;
        private static readonly JMethod getG_mid1;
        private static readonly JMethod getP_mid2;
        private static readonly JMethod getQ_mid3;

        static DSAPrivateKeySpec()
        {
            clazz = JClass.ForName("java/security/spec/DSAPrivateKeySpec");
            // All four parameters have the same type, so the signature cannot catch swapped
            // arguments; arg0 to arg3 reach the Java constructor in exactly the order passed.
            ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
            getX_mid0 = clazz.GetMethod("getX", "()Ljava/math/BigInteger;");
            getG_mid1 = clazz.GetMethod("getG", "()Ljava/math/BigInteger;");
            getP_mid2 = clazz.GetMethod("getP", "()Ljava/math/BigInteger;");
            getQ_mid3 = clazz.GetMethod("getQ", "()Ljava/math/BigInteger;");
        }

        public DSAPrivateKeySpec(java.math.BigInteger arg0, java.math.BigInteger arg1, java.math.BigInteger arg2, java.math.BigInteger arg3) : base(ctor0, arg0, arg1, arg2, arg3)
        {
        }

        protected DSAPrivateKeySpec(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public DSAPrivateKeySpec(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.math.BigInteger getX()
        {
            // Each call builds a new wrapper around the reference that the Java method returns, so
            // two calls give two separate C# objects.
            java.math.BigInteger result = new java.math.BigInteger(getX_mid0.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getG()
        {
            java.math.BigInteger result = new java.math.BigInteger(getG_mid1.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getP()
        {
            java.math.BigInteger result = new java.math.BigInteger(getP_mid2.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getQ()
        {
            java.math.BigInteger result = new java.math.BigInteger(getQ_mid3.CallObject(this));
            return result;
        }

    }
}
