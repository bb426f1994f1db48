/*
 * Concrete wrapper for an existing Java key-pair generator provider. It fills in the two abstract
 * members by invoking its own method IDs, which are resolved once against the same Java class as
 * its base.
 */
using Caffeine.Jni;

namespace java.security {
	public sealed class KeyPairGeneratorSpiJNIImpl : KeyPairGeneratorSpi {
		private static readonly JClass clazz;
		private static readonly JMethod initialize_mid1;
		private static readonly JMethod generateKeyPair_mid2;

		static KeyPairGeneratorSpiJNIImpl() {
			clazz = JClass.ForName("java/security/KeyPairGeneratorSpi");
			initialize_mid1 = clazz.GetMethod("initialize", "(ILjava/security/SecureRandom;)V");
			generateKeyPair_mid2 = clazz.GetMethod("generateKeyPair", "()Ljava/security/KeyPair;");
		}
		public KeyPairGeneratorSpiJNIImpl(JObject other) : base(other) {}
		// Method declarations
		public override void initialize(int arg0, SecureRandom arg1) {
			initialize_mid1.CallVoid(this, arg0, arg1);
		}
		public override KeyPair generateKeyPair() {
			// A new KeyPair wrapper is built from each returned reference.
			var res = new KeyPair(generateKeyPair_mid2.CallObject(this));
			return res;
		}
	}
}
