/*
 * Wraps an existing Java RSAPrivateCrtKey object for C# callers. The static constructor resolves
 * the interface and eleven accessor method IDs once. Each accessor then invokes its ID on the
 * wrapped reference and wraps the result: BigInteger results in the C# BigInteger class, strings
 * in java.lang.String, and the encoded form in a byte array. No constructor here selects a Java
 * constructor, so instances come only from the JObject constructor.
 */
using Caffeine.Jni;
using java.lang;
using java.math;
using java.io;

namespace java.security.interfaces {
    public sealed class RSAPrivateCrtKeyJNIImpl : Object, RSAPrivateCrtKey {
        static readonly JClass clazz;

        public static readonly long serialVersionUID = -5682214253527700368L;

        static readonly JMethod getPublicExponent_mid0;
        static readonly JMethod getCrtCoefficient_mid1;
        static readonly JMethod getPrimeExponentP_mid2;
        static readonly JMethod getPrimeExponentQ_mid3;
        static readonly JMethod getPrimeP_mid4;
        static readonly JMethod getPrimeQ_mid5;
        static readonly JMethod getPrivateExponent_mid6;
        static readonly JMethod getEncoded_mid7;
        static readonly JMethod getAlgorithm_mid8;
        static readonly JMethod getFormat_mid9;
        static readonly JMethod getModulus_mid10;

        static RSAPrivateCrtKeyJNIImpl() {
            // Lookups target the interface type rather than a concrete key class, so the wrapped
            // object only needs to implement RSAPrivateCrtKey.
            clazz = JClass.ForName("java/security/interfaces/RSAPrivateCrtKey");

            getPublicExponent_mid0 = clazz.GetMethod("getPublicExponent", "()Ljava/math/BigInteger;");
            getCrtCoefficient_mid1 = clazz.GetMethod("getCrtCoefficient", "()Ljava/math/BigInteger;");
            getPrimeExponentP_mid2 = clazz.GetMethod("getPrimeExponentP", "()Ljava/math/BigInteger;");
            getPrimeExponentQ_mid3 = clazz.GetMethod("getPrimeExponentQ", "()Ljava/math/BigInteger;");
            getPrimeP_mid4 = clazz.GetMethod("getPrimeP", "()Ljava/math/BigInteger;");
            getPrimeQ_mid5 = clazz.GetMethod("getPrimeQ", "()Ljava/math/BigInteger;");
            getPrivateExponent_mid6 = clazz.GetMethod("getPrivateExponent", "()Ljava/math/BigInteger;");
            // The descriptor ()[B means no arguments and a Java byte[] return, which getEncoded
            // converts below.
            getEncoded_mid7 = clazz.GetMethod("getEncoded", "()[B");
            getAlgorithm_mid8 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            getFormat_mid9 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
            getModulus_mid10 = clazz.GetMethod("getModulus", "()Ljava/math/BigInteger;");
        }

        public RSAPrivateCrtKeyJNIImpl(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }
        
        /// <summary>
        /// Every BigInteger accessor follows the same pattern: call the cached ID with this as the
        /// target, then pass the returned reference to the java.math.BigInteger constructor.
        /// </summary>
        public java.math.BigInteger getPublicExponent() {
            return new BigInteger(getPublicExponent_mid0.CallObject(this));
        }

        public java.math.BigInteger getCrtCoefficient() {
            return new BigInteger(getCrtCoefficient_mid1.CallObject(this));
        }

        public java.math.BigInteger getPrimeExponentP() {
            return new BigInteger(getPrimeExponentP_mid2.CallObject(this));
        }

        public java.math.BigInteger getPrimeExponentQ() {
            return new BigInteger(getPrimeExponentQ_mid3.CallObject(this));
        }

        public java.math.BigInteger getPrimeP() {
            return new BigInteger(getPrimeP_mid4.CallObject(this));
        }

        public java.math.BigInteger getPrimeQ() {
            return new BigInteger(getPrimeQ_mid5.CallObject(this));
        }

        public java.math.BigInteger getPrivateExponent() {
            return new BigInteger(getPrivateExponent_mid6.CallObject(this));
        }

        /// <summary>
        /// The returned Java byte[] reference is wrapped in JByteArray, and its Elements are cast
        /// to a C# byte[]. The explicit cast throws InvalidCastException at run time if Elements
        /// holds any other type.
        /// </summary>
        public byte[] getEncoded() {
            return (byte[])new JByteArray(getEncoded_mid7.CallObject(this)).Elements;
        }

        public java.lang.String getAlgorithm() {
            return new java.lang.String(getAlgorithm_mid8.CallObject(this));
        }

        public java.lang.String getFormat() {
            return new java.lang.String(getFormat_mid9.CallObject(this));
        }

        public java.math.BigInteger getModulus() {
            return new BigInteger(getModulus_mid10.CallObject(this));
        }
        
    }
}
