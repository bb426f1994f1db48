/*
 * Proxies an existing Java object through the Java DSAPublicKey interface. Method IDs are resolved
 * once in the static constructor. Each getter invokes one of them on the wrapped reference and
 * turns the result into a BigInteger, DSAParamsJNIImpl, String or byte array, building a new
 * wrapper on each call.
 */
using Caffeine.Jni;
using System;

namespace java.security.interfaces {
	public sealed class DSAPublicKeyJNIImpl : java.lang.Object, DSAPublicKey {
		private static readonly JClass clazz;
		public static readonly long serialVersionUID = 1234526332779022332L;
		private static readonly JMethod getY_mid0;
		private static readonly JMethod getParams_mid1;
		private static readonly JMethod getEncoded_mid2;
		private static readonly JMethod getAlgorithm_mid3;
		private static readonly JMethod getFormat_mid4;

		static DSAPublicKeyJNIImpl() {
			clazz = JClass.ForName("java/security/interfaces/DSAPublicKey");
			getY_mid0 = clazz.GetMethod("getY", "()Ljava/math/BigInteger;");
			getParams_mid1 = clazz.GetMethod("getParams", "()Ljava/security/interfaces/DSAParams;");
			getEncoded_mid2 = clazz.GetMethod("getEncoded", "()[B");
			getAlgorithm_mid3 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
			getFormat_mid4 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
		}
		public DSAPublicKeyJNIImpl(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public java.math.BigInteger getY() {
			var res = new java.math.BigInteger(getY_mid0.CallObject(this));
			return res;
		}
		public DSAParams getParams() {
			// The result is always the JNI wrapper type, whatever concrete parameter class Java
			// returns.
			var res = new DSAParamsJNIImpl(getParams_mid1.CallObject(this));
			return res;
		}
		public byte[] getEncoded() {
			// The Java byte array is held in a JByteArray, and its Elements are cast to byte[].
			// The explicit cast throws InvalidCastException if Elements holds another type.
			var res = new JByteArray(getEncoded_mid2.CallObject(this));
			return (byte[])res.Elements;
		}
		public java.lang.String getAlgorithm() {
			var res = new java.lang.String(getAlgorithm_mid3.CallObject(this));
			return res;
		}
		public java.lang.String getFormat() {
			var res = new java.lang.String(getFormat_mid4.CallObject(this));
			return res;
		}
	}
}
