/*
 * Proxies an existing Java object through the Java RSAKey interface, forwarding getModulus through
 * a method ID resolved once and wrapping the result in a new BigInteger.
 */
using Caffeine.Jni;
using System;

namespace java.security.interfaces {
	public sealed class RSAKeyJNIImpl : java.lang.Object, RSAKey {
		private static readonly JClass clazz;
		private static readonly JMethod getModulus_mid0;

		static RSAKeyJNIImpl() {
			clazz = JClass.ForName("java/security/interfaces/RSAKey");
			getModulus_mid0 = clazz.GetMethod("getModulus", "()Ljava/math/BigInteger;");
		}
		public RSAKeyJNIImpl(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public java.math.BigInteger getModulus() {
			var res = new java.math.BigInteger(getModulus_mid0.CallObject(this));
			return res;
		}
	}
}
