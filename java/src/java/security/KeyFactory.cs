/*
 * Wraps the Java KeyFactory. Three static getInstance overloads obtain a factory for an algorithm
 * name, optionally tied to a Provider object or to a provider name. Instance methods forward key
 * generation, key-spec extraction and key translation to the Java object. Method IDs are resolved
 * once in the static constructor by name and JNI descriptor, and the three getInstance overloads
 * are told apart only by descriptor. Results come back as raw references and are wrapped in
 * JNIImpl types for the key and spec interfaces.
 */
using System;

namespace java.security
{
	// Generated from: java.security.KeyFactory
	public unsafe class KeyFactory : java.lang.Object
	{
		static KeyFactory()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/security/KeyFactory");
			// The three getInstance IDs share one name; their descriptors differ in the second
			// parameter (none, Provider or String), and the C# overloads below map onto them by
			// argument type.
			getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/KeyFactory;");
			getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/KeyFactory;");
			getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/KeyFactory;");
			getAlgorithm_mid3 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
			getProvider_mid4 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
			generatePublic_mid5 = clazz.GetMethod("generatePublic", "(Ljava/security/spec/KeySpec;)Ljava/security/PublicKey;");
			getKeySpec_mid6 = clazz.GetMethod("getKeySpec", "(Ljava/security/Key;Ljava/lang/Class;)Ljava/security/spec/KeySpec;");
			translateKey_mid7 = clazz.GetMethod("translateKey", "(Ljava/security/Key;)Ljava/security/Key;");
			generatePrivate_mid8 = clazz.GetMethod("generatePrivate", "(Ljava/security/spec/KeySpec;)Ljava/security/PrivateKey;");
		}

		protected KeyFactory(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public KeyFactory(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public static KeyFactory getInstance(java.lang.String arg0)
		{
			// This is a static call, so the receiver passed is null; the returned reference is
			// wrapped in a new KeyFactory.
			return new KeyFactory(getInstance_mid0.CallObject((Caffeine.Jni.JObject)null, arg0));
		}
		public static KeyFactory getInstance(java.lang.String arg0, Provider arg1)
		{
			return new KeyFactory(getInstance_mid1.CallObject((Caffeine.Jni.JObject)null, arg0, arg1));
		}
		/// <summary>
		/// arg1 here is a provider name rather than a Provider object, which selects the (String,
		/// String) Java overload.
		/// </summary>
		public static KeyFactory getInstance(java.lang.String arg0, java.lang.String arg1)
		{
			return new KeyFactory(getInstance_mid2.CallObject((Caffeine.Jni.JObject)null, arg0, arg1));
		}
		public java.lang.String getAlgorithm()
		{
			return new java.lang.String(getAlgorithm_mid3.CallObject((Caffeine.Jni.JObject)this));
		}
		public Provider getProvider()
		{
			return new ProviderJNIImpl(getProvider_mid4.CallObject((Caffeine.Jni.JObject)this));
		}
		public PublicKey generatePublic(java.security.spec.KeySpec arg0)
		{
			return new PublicKeyJNIImpl(generatePublic_mid5.CallObject((Caffeine.Jni.JObject)this, arg0));
		}
		public java.security.spec.KeySpec getKeySpec(Key arg0, java.lang.Class arg1)
		{
			// arg1 is a Java Class object naming the spec type wanted; the result is typed only as
			// the KeySpec interface.
			return new java.security.spec.KeySpecJNIImpl(getKeySpec_mid6.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
		}
		public Key translateKey(Key arg0)
		{
			return new KeyJNIImpl(translateKey_mid7.CallObject((Caffeine.Jni.JObject)this, arg0));
		}
		public PrivateKey generatePrivate(java.security.spec.KeySpec arg0)
		{
			return new PrivateKeyJNIImpl(generatePrivate_mid8.CallObject((Caffeine.Jni.JObject)this, arg0));
		}

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod getInstance_mid0;
		static readonly Caffeine.Jni.JMethod getInstance_mid1;
		static readonly Caffeine.Jni.JMethod getInstance_mid2;
		static readonly Caffeine.Jni.JMethod getAlgorithm_mid3;
		static readonly Caffeine.Jni.JMethod getProvider_mid4;
		static readonly Caffeine.Jni.JMethod generatePublic_mid5;
		static readonly Caffeine.Jni.JMethod getKeySpec_mid6;
		static readonly Caffeine.Jni.JMethod translateKey_mid7;
		static readonly Caffeine.Jni.JMethod generatePrivate_mid8;
	}
}
