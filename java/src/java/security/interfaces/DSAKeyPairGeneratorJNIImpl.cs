/*
 * Wraps an existing Java DSAKeyPairGenerator and forwards its two initialize overloads. One takes
 * a DSAParams object; the other takes an int and a bool. Both also take a SecureRandom.
 */
using System;
using System.Reflection;

namespace java.security.interfaces
{
	// Generated from: java.security.interfaces.DSAKeyPairGenerator
	public sealed unsafe class DSAKeyPairGeneratorJNIImpl : java.lang.Object, DSAKeyPairGenerator
	{
		static DSAKeyPairGeneratorJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/security/interfaces/DSAKeyPairGenerator");
			initialize_mid0 = clazz.GetMethod("initialize", "(Ljava/security/interfaces/DSAParams;Ljava/security/SecureRandom;)V");
			initialize_mid1 = clazz.GetMethod("initialize", "(IZLjava/security/SecureRandom;)V");
		}

		public DSAKeyPairGeneratorJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public void initialize(DSAParams arg0, SecureRandom arg1)
		{
			initialize_mid0.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		public void initialize(int arg0, bool arg1, SecureRandom arg2)
		{
			initialize_mid1.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod initialize_mid0;
		static readonly Caffeine.Jni.JMethod initialize_mid1;
	}
}
