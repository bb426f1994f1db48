/*
 * Binds Java's abstract Certificate to .NET in two layers. Certificate calls getType, equals and
 * hashCode through its own method IDs, and leaves getEncoded, getPublicKey, both verify overloads
 * and toString abstract. CertificateJNIImpl resolves IDs for those five methods on the same Java
 * class and forwards to them, so any Java Certificate reference can be handled through it. Results
 * become a Byte[], a PublicKeyJNIImpl proxy or a new java.lang.String.
 */
namespace java.security.cert
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public abstract class Certificate : java.lang.Object, java.io.Serializable
	{
		private static readonly JClass clazz;

		static Certificate()
		{
			clazz = JClass.ForName("java/security/cert/Certificate");
			getType_mid0 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			getEncoded_mid1 = clazz.GetMethod("getEncoded", "()[B");
			getPublicKey_mid2 = clazz.GetMethod("getPublicKey", "()Ljava/security/PublicKey;");
			verify_mid3 = clazz.GetMethod("verify", "(Ljava/security/PublicKey;Ljava/lang/String;)V");
			verify_mid4 = clazz.GetMethod("verify", "(Ljava/security/PublicKey;)V");
			equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JMethod getType_mid0;
		public java.lang.String getType ()
		{
			java.lang.String __result = new java.lang.String(getType_mid0.CallObject(this));
			return __result;
		}

		private static readonly JMethod getEncoded_mid1;
		public abstract Byte[] getEncoded();

		private static readonly JMethod getPublicKey_mid2;
		public abstract PublicKey getPublicKey();

		private static readonly JMethod verify_mid3;
		/// <summary>
		/// In this Java verify overload, the string argument names the signature provider. Only the
		/// descriptors tell the two verify overloads apart.
		/// </summary>
		public abstract void verify(PublicKey arg0, java.lang.String arg1);

		private static readonly JMethod verify_mid4;
		public abstract void verify(PublicKey arg0);

		private static readonly JMethod equals_mid5;
		public override bool equals (java.lang.Object arg0)
		{
			bool __result = equals_mid5.CallBoolean(this, arg0);
			return __result;
		}

		private static readonly JMethod toString_mid6;
		/// <summary>
		/// toString is abstract here, as it is in the Java class, so CertificateJNIImpl has to
		/// supply the forwarding call.
		/// </summary>
		public abstract override java.lang.String toString();

		private static readonly JMethod hashCode_mid7;
		public override int hashCode ()
		{
			int __result = hashCode_mid7.CallInt(this);
			return __result;
		}
		protected Certificate(JConstructor ctr, params object[] args) : 
			base(ctr, args)
		{
		}

		public Certificate(JObject other) : base(other)
		{
		}

		/// <summary>
		/// Proxy for the nested Java class Certificate$CertificateRep. Only its class handle is
		/// resolved.
		/// </summary>
		protected class CertificateRep : java.lang.Object, java.io.Serializable
		{
			private static readonly JClass clazz;

			static CertificateRep()
			{
				clazz = JClass.ForName("java/security/cert/Certificate$CertificateRep");
			}

			public static JClass JClass
			{
				get { return clazz; }
			}


			protected CertificateRep(JConstructor ctr, params object[] args) : 
				base(ctr, args)
			{
			}

			public CertificateRep(JObject other) : 
				base(other)
			{
			}
		}
	}

	public sealed class CertificateJNIImpl : Certificate
	{
		private static readonly JClass clazz;

		static CertificateJNIImpl()
		{
			clazz = JClass.ForName("java/security/cert/Certificate");
			getEncoded_mid1 = clazz.GetMethod("getEncoded", "()[B");
			getPublicKey_mid2 = clazz.GetMethod("getPublicKey", "()Ljava/security/PublicKey;");
			verify_mid3 = clazz.GetMethod("verify", "(Ljava/security/PublicKey;Ljava/lang/String;)V");
			verify_mid4 = clazz.GetMethod("verify", "(Ljava/security/PublicKey;)V");
			toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}

		private static readonly JMethod getEncoded_mid1;
		public override Byte[] getEncoded()
		{
			// The Java byte[] reference is wrapped in JByteArray, and its Elements are cast to
			// Byte[].
			JObject obj0 = getEncoded_mid1.CallObject(this);
			JByteArray array1 = new JByteArray(obj0); return (Byte[])array1.Elements;
		}

		private static readonly JMethod getPublicKey_mid2;
		public override PublicKey getPublicKey()
		{
			// PublicKey is a Java interface, so the returned reference is wrapped in
			// PublicKeyJNIImpl to get a concrete proxy.
			PublicKey __result = new PublicKeyJNIImpl(getPublicKey_mid2.CallObject(this));
			return __result;
		}

		private static readonly JMethod verify_mid3;
		public override void verify(PublicKey arg0, java.lang.String arg1)
		{
			// CallVoid matches the trailing "V" in the descriptor, which marks a void method. The
			// outcome of verification shows only in whether the Java call throws.
			verify_mid3.CallVoid(this, arg0, arg1);
		}

		private static readonly JMethod verify_mid4;
		public override void verify(PublicKey arg0)
		{
			verify_mid4.CallVoid(this, arg0);
		}

		private static readonly JMethod toString_mid6;
		public override java.lang.String toString ()
		{
			java.lang.String __result = new java.lang.String(toString_mid6.CallObject(this));
			return __result;
		}
		public CertificateJNIImpl(JObject other) : 
			base(other)
		{
		}
	}
}
