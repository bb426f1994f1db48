/*
 * Binds java.security.spec.RSAOtherPrimeInfo through JNI. It is built from three BigInteger values
 * or by wrapping an existing object. Each getter calls Java and wraps the returned BigInteger.
 * Nothing is cached on the .NET side, so every call makes a new JNI call and a new wrapper.
 */
using System;
using Caffeine.Jni;
namespace java.security.spec {
	public class RSAOtherPrimeInfo : java.lang.Object  {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getExponent_mid0;
		private static readonly JMethod getCrtCoefficient_mid1;
		private static readonly JMethod getPrime_mid2;
		static RSAOtherPrimeInfo() {
			clazz = JClass.ForName("java/security/spec/RSAOtherPrimeInfo");
			// All three parameters have the same type, so the descriptor cannot catch a swapped
			// order.
			ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
			getExponent_mid0 = clazz.GetMethod("getExponent", "()Ljava/math/BigInteger;");
			getCrtCoefficient_mid1 = clazz.GetMethod("getCrtCoefficient", "()Ljava/math/BigInteger;");
			getPrime_mid2 = clazz.GetMethod("getPrime", "()Ljava/math/BigInteger;");
		} // RSAOtherPrimeInfo()
		/// <summary>
		/// The arguments go to Java in exactly the order given. A mix-up between the three values
		/// compiles and runs silently.
		/// </summary>
		public RSAOtherPrimeInfo(java.math.BigInteger arg0, java.math.BigInteger arg1, java.math.BigInteger arg2) : base(ctor0, arg0, arg1, arg2)  {
		}
		protected RSAOtherPrimeInfo(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public RSAOtherPrimeInfo(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// The returned Java BigInteger is wrapped in a new .NET BigInteger binding object.
		/// </summary>
		public java.math.BigInteger getExponent() {
				java.math.BigInteger rval = new java.math.BigInteger(getExponent_mid0.CallObject(this));
				return rval;
		}
		public java.math.BigInteger getCrtCoefficient() {
				java.math.BigInteger rval = new java.math.BigInteger(getCrtCoefficient_mid1.CallObject(this));
				return rval;
		}
		public java.math.BigInteger getPrime() {
				java.math.BigInteger rval = new java.math.BigInteger(getPrime_mid2.CallObject(this));
				return rval;
		}
	} // java.security.spec.RSAOtherPrimeInfo
}
