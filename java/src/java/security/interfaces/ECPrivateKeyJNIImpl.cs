/*
 * Wraps an existing Java ECPrivateKey and forwards getS, getParams, getEncoded, getAlgorithm and
 * getFormat through method IDs cached in the static constructor. Each raw result is wrapped in the
 * matching C# type: a BigInteger, an ECParameterSpec, a byte array or a java.lang.String.
 */
using System;
using System.Reflection;

namespace java.security.interfaces
{
	// Generated from: java.security.interfaces.ECPrivateKey
	public sealed unsafe class ECPrivateKeyJNIImpl : java.lang.Object, ECPrivateKey
	{
		static ECPrivateKeyJNIImpl()
		{
			// serialVersionUID is assigned a literal here, not read from the JVM.
			serialVersionUID = -7896394956925609184L;
			clazz = Caffeine.Jni.JClass.ForName("java/security/interfaces/ECPrivateKey");
			getS_mid0 = clazz.GetMethod("getS", "()Ljava/math/BigInteger;");
			getEncoded_mid1 = clazz.GetMethod("getEncoded", "()[B");
			getAlgorithm_mid2 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
			getFormat_mid3 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
			getParams_mid4 = clazz.GetMethod("getParams", "()Ljava/security/spec/ECParameterSpec;");
		}

		public ECPrivateKeyJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public readonly static long serialVersionUID;
		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public java.math.BigInteger getS()
		{
			return new java.math.BigInteger(getS_mid0.CallObject((Caffeine.Jni.JObject)this));
		}
		public byte[] getEncoded()
		{
			// The [B result is wrapped as a JByteArray, and its Elements are returned as the C#
			// byte array.
			var arr = new Caffeine.Jni.JByteArray(getEncoded_mid1.CallObject((Caffeine.Jni.JObject)this));
			return (byte[])(object)((Caffeine.Jni.JArray)arr).Elements;
		}
		public java.lang.String getAlgorithm()
		{
			return new java.lang.String(getAlgorithm_mid2.CallObject((Caffeine.Jni.JObject)this));
		}
		public java.lang.String getFormat()
		{
			return new java.lang.String(getFormat_mid3.CallObject((Caffeine.Jni.JObject)this));
		}
		public java.security.spec.ECParameterSpec getParams()
		{
			// ECParameterSpec is wrapped directly with its own constructor, not through a JNIImpl
			// type.
			return new java.security.spec.ECParameterSpec(getParams_mid4.CallObject((Caffeine.Jni.JObject)this));
		}

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod getS_mid0;
		static readonly Caffeine.Jni.JMethod getEncoded_mid1;
		static readonly Caffeine.Jni.JMethod getAlgorithm_mid2;
		static readonly Caffeine.Jni.JMethod getFormat_mid3;
		static readonly Caffeine.Jni.JMethod getParams_mid4;
	}
}
