/*
 * Binds Java's abstract CertPath to .NET in two layers. CertPath calls the concrete Java methods
 * (getType, equals, toString, hashCode) through method IDs resolved once, and leaves the Java
 * abstract methods abstract. CertPathJNIImpl implements those abstract methods by resolving its
 * own IDs on the same Java class, so any Java CertPath reference can be used through it.
 * Byte-array results are turned into Byte[] through JByteArray, and list and iterator results are
 * wrapped in interface proxies.
 */
namespace java.security.cert
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public abstract class CertPath : java.lang.Object, java.io.Serializable
	{
		private static readonly JClass clazz;

		static CertPath()
		{
			clazz = JClass.ForName("java/security/cert/CertPath");
			getCertificates_mid0 = clazz.GetMethod("getCertificates", "()Ljava/util/List;");
			getType_mid1 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			getEncoded_mid2 = clazz.GetMethod("getEncoded", "(Ljava/lang/String;)[B");
			getEncoded_mid3 = clazz.GetMethod("getEncoded", "()[B");
			getEncodings_mid4 = clazz.GetMethod("getEncodings", "()Ljava/util/Iterator;");
			equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JMethod getCertificates_mid0;
		/// <summary>
		/// Subclasses must supply this method. CertPathJNIImpl forwards it to the Java method
		/// through its own method ID.
		/// </summary>
		public abstract java.util.List getCertificates();

		private static readonly JMethod getType_mid1;
		public virtual java.lang.String getType ()
		{
			java.lang.String __result = new java.lang.String(getType_mid1.CallObject(this));
			return __result;
		}

		private static readonly JMethod getEncoded_mid2;
		public abstract Byte[] getEncoded(java.lang.String arg0);

		private static readonly JMethod getEncoded_mid3;
		public abstract Byte[] getEncoded();

		private static readonly JMethod getEncodings_mid4;
		public abstract java.util.Iterator getEncodings();

		private static readonly JMethod equals_mid5;
		public override bool equals (java.lang.Object arg0)
		{
			// Equality is decided by the Java equals method, so two wrappers compare by the Java
			// objects' rule, not by .NET reference.
			bool __result = equals_mid5.CallBoolean(this, arg0);
			return __result;
		}

		private static readonly JMethod toString_mid6;
		public override java.lang.String toString ()
		{
			java.lang.String __result = new java.lang.String(toString_mid6.CallObject(this));
			return __result;
		}

		private static readonly JMethod hashCode_mid7;
		public override int hashCode ()
		{
			int __result = hashCode_mid7.CallInt(this);
			return __result;
		}
		protected CertPath(JConstructor ctr, params object[] args) : 
			base(ctr, args)
		{
		}

		public CertPath(JObject other) : 
			base(other)
		{
		}

		/// <summary>
		/// Proxy for the nested Java class CertPath$CertPathRep. The '$' in the name passed to
		/// ForName is how JNI names a nested class. Only the class handle is resolved; no methods
		/// are looked up.
		/// </summary>
		protected class CertPathRep : java.lang.Object, java.io.Serializable
		{
			private static readonly JClass clazz;

			static CertPathRep()
			{
				clazz = JClass.ForName("java/security/cert/CertPath$CertPathRep");
			}

			public static JClass JClass
			{
				get { return clazz; }
			}


			protected CertPathRep(JConstructor ctr, params object[] args) : 
				base(ctr, args)
			{
			}

			public CertPathRep(JObject other) : 
				base(other)
			{
			}
		}
	}

	public sealed class CertPathJNIImpl : CertPath
	{
		private static readonly JClass clazz;

		static CertPathJNIImpl()
		{
			clazz = JClass.ForName("java/security/cert/CertPath");
			// These IDs are stored in CertPathJNIImpl's own private fields with the same names,
			// because the base class's fields are private and can't be reached here.
			getCertificates_mid0 = clazz.GetMethod("getCertificates", "()Ljava/util/List;");
			getEncoded_mid2 = clazz.GetMethod("getEncoded", "(Ljava/lang/String;)[B");
			getEncoded_mid3 = clazz.GetMethod("getEncoded", "()[B");
			getEncodings_mid4 = clazz.GetMethod("getEncodings", "()Ljava/util/Iterator;");
		}

		private static readonly JMethod getCertificates_mid0;
		public override java.util.List getCertificates()
		{
			java.util.List __result = new java.util.ListJNIImpl(getCertificates_mid0.CallObject(this));
			return __result;
		}

		private static readonly JMethod getEncoded_mid2;
		public override Byte[] getEncoded(java.lang.String arg0)
		{
			// The Java byte[] is wrapped in JByteArray, and its Elements are cast to Byte[]. The
			// string argument names the encoding format to produce.
			JObject obj0 = getEncoded_mid2.CallObject(this, arg0);
			JByteArray array1 = new JByteArray(obj0); return (Byte[])array1.Elements;
		}

		private static readonly JMethod getEncoded_mid3;
		public override Byte[] getEncoded()
		{
			JByteArray array1 = new JByteArray(getEncoded_mid3.CallObject(this)); return (Byte[])array1.Elements;
		}

		private static readonly JMethod getEncodings_mid4;
		public override java.util.Iterator getEncodings()
		{
			java.util.Iterator __result = new java.util.IteratorJNIImpl(getEncodings_mid4.CallObject(this));
			return __result;
		}
		public CertPathJNIImpl(JObject other) : 
			base(other)
		{
		}
	}
}
