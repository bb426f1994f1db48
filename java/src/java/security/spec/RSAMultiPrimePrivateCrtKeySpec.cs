/*
 * Exposes a Java multi-prime RSA CRT private key spec to C# through JNI handles. The static
 * constructor resolves the Java class and its method handles once, and every instance shares them.
 * The public constructor forwards its nine arguments to the Java constructor. The BigInteger
 * getters each call their Java method on this wrapped object and wrap the returned reference in a
 * new BigInteger wrapper, while getOtherPrimeInfo returns a wrapper array instead.
 */
using Caffeine.Jni;
namespace java.security.spec
{
    // ==================================================================
    // RSAMultiPrimePrivateCrtKeySpec
    // ==================================================================
    public partial class RSAMultiPrimePrivateCrtKeySpec : RSAPrivateKeySpec
    {
        /// <summary>
        /// Set once during type initialization and also returned by the static JClass property.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        /// <summary>
        /// The JNI descriptor "()Ljava/math/BigInteger;" used for most of these handles means no
        /// parameters and a BigInteger result.
        /// </summary>
        private static readonly JMethod getPublicExponent_mid0;
        private static readonly JMethod getCrtCoefficient_mid1;
        /// <summary>
        /// This is the only handle here whose descriptor returns an array rather than a single
        /// BigInteger.
        /// </summary>
        private static readonly JMethod getOtherPrimeInfo_mid2;
        private static readonly JMethod getPrimeExponentP_mid3;
        private static readonly JMethod getPrimeExponentQ_mid4;
        private static readonly JMethod getPrimeP_mid5;
        private static readonly JMethod getPrimeQ_mid6;

        /// <summary>
        /// Resolves each method on this class. The inherited getModulus and getPrivateExponent use
        /// the handles resolved by the base class.
        /// </summary>
        static RSAMultiPrimePrivateCrtKeySpec()
        {
            clazz = JClass.ForName("java/security/spec/RSAMultiPrimePrivateCrtKeySpec");
            // Takes eight BigIntegers followed by an RSAOtherPrimeInfo array, in the same order as
            // the C# parameters arg0 through arg8.
            ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;[Ljava/security/spec/RSAOtherPrimeInfo;)V");
            getPublicExponent_mid0 = clazz.GetMethod("getPublicExponent", "()Ljava/math/BigInteger;");
            getCrtCoefficient_mid1 = clazz.GetMethod("getCrtCoefficient", "()Ljava/math/BigInteger;");
            getOtherPrimeInfo_mid2 = clazz.GetMethod("getOtherPrimeInfo", "()[Ljava/security/spec/RSAOtherPrimeInfo;");
            getPrimeExponentP_mid3 = clazz.GetMethod("getPrimeExponentP", "()Ljava/math/BigInteger;");
            getPrimeExponentQ_mid4 = clazz.GetMethod("getPrimeExponentQ", "()Ljava/math/BigInteger;");
            getPrimeP_mid5 = clazz.GetMethod("getPrimeP", "()Ljava/math/BigInteger;");
            getPrimeQ_mid6 = clazz.GetMethod("getPrimeQ", "()Ljava/math/BigInteger;");
        }

        /// <summary>
        /// The arguments are forwarded in order to the Java constructor, and the nine-argument
        /// signature above fixes their positions.
        /// </summary>
        public RSAMultiPrimePrivateCrtKeySpec(java.math.BigInteger arg0, java.math.BigInteger arg1, java.math.BigInteger arg2, java.math.BigInteger arg3, java.math.BigInteger arg4, java.math.BigInteger arg5, java.math.BigInteger arg6, java.math.BigInteger arg7, RSAOtherPrimeInfo[] arg8) : base(ctor0, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8)
        {
        }

        /// <summary>
        /// Lets a subclass pass its own Java constructor handle and arguments up the chain instead
        /// of using ctor0.
        /// </summary>
        protected RSAMultiPrimePrivateCrtKeySpec(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Builds the wrapper around an existing JObject by handing it to the base, without using
        /// any constructor handle of this class.
        /// </summary>
        public RSAMultiPrimePrivateCrtKeySpec(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.math.BigInteger getPublicExponent()
        {
            // CallObject(this) runs the Java method on the object this wrapper holds. Each call
            // builds a fresh C# wrapper, so two calls return distinct wrapper objects.
            java.math.BigInteger result = new java.math.BigInteger(getPublicExponent_mid0.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getCrtCoefficient()
        {
            java.math.BigInteger result = new java.math.BigInteger(getCrtCoefficient_mid1.CallObject(this));
            return result;
        }

        /// <summary>
        /// The Java array returned by the call is wrapped and its Elements are cast to
        /// RSAOtherPrimeInfo[].
        /// </summary>
        public virtual RSAOtherPrimeInfo[] getOtherPrimeInfo()
        {
            // No arguments are passed, which matches the empty parameter list in the descriptor.
            var jarray = new JObjectArray(getOtherPrimeInfo_mid2.CallObject(this));
            return (RSAOtherPrimeInfo[])jarray.Elements;
        }

        public virtual java.math.BigInteger getPrimeExponentP()
        {
            // This follows the same call-and-wrap pattern as getPublicExponent, using the
            // getPrimeExponentP handle.
            java.math.BigInteger result = new java.math.BigInteger(getPrimeExponentP_mid3.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getPrimeExponentQ()
        {
            // The same pattern applies, using the getPrimeExponentQ handle.
            java.math.BigInteger result = new java.math.BigInteger(getPrimeExponentQ_mid4.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getPrimeP()
        {
            // This wraps the result of the Java getPrimeP call in a new BigInteger wrapper on
            // every call.
            java.math.BigInteger result = new java.math.BigInteger(getPrimeP_mid5.CallObject(this));
            return result;
        }

        public virtual java.math.BigInteger getPrimeQ()
        {
            // The same pattern applies, using the getPrimeQ handle resolved in the static
            // constructor.
            java.math.BigInteger result = new java.math.BigInteger(getPrimeQ_mid6.CallObject(this));
            return result;
        }

    }
}
