/*
 * Proxies an existing Java object through the Java multi-prime RSA private CRT key interface. All
 * twelve method IDs are resolved once, against that interface, in the static constructor. Each
 * getter invokes one of them on the wrapped reference and wraps what comes back in a new wrapper,
 * so repeated calls never share a C# object. No value is held on the C# side, so every read goes
 * to the Java object.
 */
using Caffeine.Jni;
using System;

namespace java.security.interfaces {
	public sealed class RSAMultiPrimePrivateCrtKeyJNIImpl : java.lang.Object, RSAMultiPrimePrivateCrtKey {
		private static readonly JClass clazz;
		public static readonly long serialVersionUID = 618058533534628008L;
		private static readonly JMethod getPublicExponent_mid0;
		private static readonly JMethod getCrtCoefficient_mid1;
		private static readonly JMethod getOtherPrimeInfo_mid2;
		private static readonly JMethod getPrimeExponentP_mid3;
		private static readonly JMethod getPrimeExponentQ_mid4;
		private static readonly JMethod getPrimeP_mid5;
		private static readonly JMethod getPrimeQ_mid6;
		private static readonly JMethod getPrivateExponent_mid7;
		private static readonly JMethod getEncoded_mid8;
		private static readonly JMethod getAlgorithm_mid9;
		private static readonly JMethod getFormat_mid10;
		private static readonly JMethod getModulus_mid11;

		static RSAMultiPrimePrivateCrtKeyJNIImpl() {
			clazz = JClass.ForName("java/security/interfaces/RSAMultiPrimePrivateCrtKey");
			// IDs 0 to 7 cover the key's own RSA components, and IDs 8 to 11 cover the general key
			// accessors and the modulus; all are looked up on the same interface class.
			getPublicExponent_mid0 = clazz.GetMethod("getPublicExponent", "()Ljava/math/BigInteger;");
			getCrtCoefficient_mid1 = clazz.GetMethod("getCrtCoefficient", "()Ljava/math/BigInteger;");
			// This descriptor returns an array of RSAOtherPrimeInfo objects, not a BigInteger like
			// the other getters.
			getOtherPrimeInfo_mid2 = clazz.GetMethod("getOtherPrimeInfo", "()[Ljava/security/spec/RSAOtherPrimeInfo;");
			getPrimeExponentP_mid3 = clazz.GetMethod("getPrimeExponentP", "()Ljava/math/BigInteger;");
			getPrimeExponentQ_mid4 = clazz.GetMethod("getPrimeExponentQ", "()Ljava/math/BigInteger;");
			getPrimeP_mid5 = clazz.GetMethod("getPrimeP", "()Ljava/math/BigInteger;");
			getPrimeQ_mid6 = clazz.GetMethod("getPrimeQ", "()Ljava/math/BigInteger;");
			getPrivateExponent_mid7 = clazz.GetMethod("getPrivateExponent", "()Ljava/math/BigInteger;");
			getEncoded_mid8 = clazz.GetMethod("getEncoded", "()[B");
			getAlgorithm_mid9 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
			getFormat_mid10 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
			getModulus_mid11 = clazz.GetMethod("getModulus", "()Ljava/math/BigInteger;");
		}
		public RSAMultiPrimePrivateCrtKeyJNIImpl(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public java.math.BigInteger getPublicExponent() {
			var res = new java.math.BigInteger(getPublicExponent_mid0.CallObject(this));
			return res;
		}
		public java.math.BigInteger getCrtCoefficient() {
			var res = new java.math.BigInteger(getCrtCoefficient_mid1.CallObject(this));
			return res;
		}
		public java.security.spec.RSAOtherPrimeInfo[] getOtherPrimeInfo() {
			// The Java object array is wrapped in a JObjectArray, and its Elements are cast to
			// RSAOtherPrimeInfo[]. The explicit cast throws InvalidCastException if the elements
			// array has another runtime type.
			var res = new JObjectArray(getOtherPrimeInfo_mid2.CallObject(this));
			return (java.security.spec.RSAOtherPrimeInfo[])res.Elements;
		}
		public java.math.BigInteger getPrimeExponentP() {
			var res = new java.math.BigInteger(getPrimeExponentP_mid3.CallObject(this));
			return res;
		}
		public java.math.BigInteger getPrimeExponentQ() {
			var res = new java.math.BigInteger(getPrimeExponentQ_mid4.CallObject(this));
			return res;
		}
		public java.math.BigInteger getPrimeP() {
			var res = new java.math.BigInteger(getPrimeP_mid5.CallObject(this));
			return res;
		}
		public java.math.BigInteger getPrimeQ() {
			var res = new java.math.BigInteger(getPrimeQ_mid6.CallObject(this));
			return res;
		}
		public java.math.BigInteger getPrivateExponent() {
			var res = new java.math.BigInteger(getPrivateExponent_mid7.CallObject(this));
			return res;
		}
		public byte[] getEncoded() {
			// Takes the same byte-array path as the other key wrappers: a JByteArray holds the
			// returned reference, and its Elements are cast to byte[].
			var res = new JByteArray(getEncoded_mid8.CallObject(this));
			return (byte[])res.Elements;
		}
		public java.lang.String getAlgorithm() {
			var res = new java.lang.String(getAlgorithm_mid9.CallObject(this));
			return res;
		}
		public java.lang.String getFormat() {
			var res = new java.lang.String(getFormat_mid10.CallObject(this));
			return res;
		}
		public java.math.BigInteger getModulus() {
			// The modulus is reached through the same interface lookup, so no separate RSAKey
			// wrapper is needed.
			var res = new java.math.BigInteger(getModulus_mid11.CallObject(this));
			return res;
		}
	}
}
