/*
 * Binds java.security.KeyPair through JNI. The pair is built from a public and a private key, or
 * an existing Java object is wrapped. Each getter calls Java and wraps the key in the JNI
 * implementation class for that key interface.
 */
using System;
using Caffeine.Jni;
namespace java.security {
	sealed public class KeyPair : java.lang.Object, java.io.Serializable  {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getPrivate_mid0;
		private static readonly JMethod getPublic_mid1;
		static KeyPair() {
			clazz = JClass.ForName("java/security/KeyPair");
			// The descriptor lists PublicKey before PrivateKey. The .NET constructor passes its
			// arguments in that same order.
			ctor0 = clazz.GetConstructor("(Ljava/security/PublicKey;Ljava/security/PrivateKey;)V");
			getPrivate_mid0 = clazz.GetMethod("getPrivate", "()Ljava/security/PrivateKey;");
			getPublic_mid1 = clazz.GetMethod("getPublic", "()Ljava/security/PublicKey;");
		} // KeyPair()
		public KeyPair(PublicKey arg0, PrivateKey arg1) : base(ctor0, arg0, arg1)  {
		}
		protected KeyPair(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public KeyPair(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// PrivateKey is an interface, so the returned reference is wrapped in PrivateKeyJNIImpl.
		/// Each call builds a new wrapper.
		/// </summary>
		public PrivateKey getPrivate() {
				var rval = new PrivateKeyJNIImpl(getPrivate_mid0.CallObject(this));
				return rval;
		}
		public PublicKey getPublic() {
				var rval = new PublicKeyJNIImpl(getPublic_mid1.CallObject(this));
				return rval;
		}
	} // java.security.KeyPair
}
