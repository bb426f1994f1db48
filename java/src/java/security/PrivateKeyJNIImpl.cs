/*
 * Wraps any Java object that implements the PrivateKey interface. Its methods are looked up on the
 * interface, so each call runs the implementing class's version. getEncoded copies the Java byte
 * array into a .NET array through JByteArray, and the string getters wrap the Java strings.
 */
using System;
using Caffeine.Jni;
namespace java.security {
	sealed public class PrivateKeyJNIImpl : java.lang.Object, PrivateKey, Key, java.io.Serializable  {
		private static readonly JClass clazz;
		public static readonly long serialVersionUID;
		private static readonly JMethod getEncoded_mid0;
		private static readonly JMethod getAlgorithm_mid1;
		private static readonly JMethod getFormat_mid2;
		static PrivateKeyJNIImpl() {
			// Assigned in the static constructor together with the handle lookups. It is not used
			// by any JNI call here.
			serialVersionUID = 6034044314589513430L;
			clazz = JClass.ForName("java/security/PrivateKey");
			getEncoded_mid0 = clazz.GetMethod("getEncoded", "()[B");
			getAlgorithm_mid1 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
			getFormat_mid2 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
		} // PrivateKeyJNIImpl()
		public PrivateKeyJNIImpl(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		public byte[] getEncoded() {
				// Wraps the returned Java byte array so its elements can be read from .NET.
				var a = new JByteArray(getEncoded_mid0.CallObject(this));
				// The cast goes through object, so the compiler does not check the conversion. It
				// is checked only at run time.
				byte[] rval = ((byte[])(object)a.Elements);
				return rval;
		}
		public java.lang.String getAlgorithm() {
				java.lang.String rval = new java.lang.String(getAlgorithm_mid1.CallObject(this));
				return rval;
		}
		public java.lang.String getFormat() {
				java.lang.String rval = new java.lang.String(getFormat_mid2.CallObject(this));
				return rval;
		}
	} // java.security.PrivateKeyJNIImpl
}
