/*
 * Exposes a Java object of the java/security/Key interface to .NET through JNI. The static
 * constructor looks up the Java class and the three method IDs once, and each accessor then calls
 * its cached ID on the wrapped object. getAlgorithm and getFormat wrap the returned Java string,
 * while getEncoded passes the returned Java byte array to JByteArray and returns its Elements as
 * byte[].
 */
#pragma warning disable 1591

namespace java.security
{
	[global::Caffeine.Jni.NameMap("java/security/Key")]
	public sealed partial class KeyJNIImpl : java.lang.Object, Key, global::java.io.Serializable
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		public static readonly long serialVersionUID;
		private static readonly global::Caffeine.Jni.JMethod getEncoded_mid0;
		private static readonly global::Caffeine.Jni.JMethod getAlgorithm_mid1;
		private static readonly global::Caffeine.Jni.JMethod getFormat_mid2;
		static KeyJNIImpl()
		{
			serialVersionUID = 6603384152749567654L;
			clazz = global::Caffeine.Jni.JClass.ForName("java/security/Key");

			 // Each descriptor must match the Java signature for the lookup to find the method:
			 // ()[B takes no arguments and returns byte[], and ()Ljava/lang/String; returns a
			 // String.
			 getEncoded_mid0 = clazz.GetMethod("getEncoded", "()[B");
			 getAlgorithm_mid1 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
			 getFormat_mid2 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
		}
		
		public KeyJNIImpl(global::Caffeine.Jni.JObject other) : base (other) {}
		/// <summary>Gets the Java class type that this instance represents.</summary>
		public static global::Caffeine.Jni.JClass JClass { get { return clazz; } }

		public byte[] getEncoded()
		{
			var arr = new global::Caffeine.Jni.JByteArray(getEncoded_mid0.CallObject((global::Caffeine.Jni.JObject)this));
			return (byte[])arr.Elements;
		}

		public global::java.lang.String getAlgorithm()
		{
			return new global::java.lang.String(getAlgorithm_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}

		public global::java.lang.String getFormat()
		{
			return new global::java.lang.String(getFormat_mid2.CallObject((global::Caffeine.Jni.JObject)this));
		}
	}
}
