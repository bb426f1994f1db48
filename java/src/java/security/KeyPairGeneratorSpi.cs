/*
 * Abstract .NET base for Java key-pair generator providers. The class and its methods are resolved
 * once, statically. One initialize overload forwards to the Java object, while the int-based
 * initialize and generateKeyPair are left abstract for subclasses such as the JNI wrapper to
 * supply.
 */
using Caffeine.Jni;
using System;

namespace java.security {
	public abstract class KeyPairGeneratorSpi : java.lang.Object {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod initialize_mid0;
		private static readonly JMethod initialize_mid1;
		private static readonly JMethod generateKeyPair_mid2;

		static KeyPairGeneratorSpi() {
			clazz = JClass.ForName("java/security/KeyPairGeneratorSpi");
			ctor0 = clazz.GetConstructor("()V");
			initialize_mid0 = clazz.GetMethod("initialize", "(Ljava/security/spec/AlgorithmParameterSpec;Ljava/security/SecureRandom;)V");
			initialize_mid1 = clazz.GetMethod("initialize", "(ILjava/security/SecureRandom;)V");
			generateKeyPair_mid2 = clazz.GetMethod("generateKeyPair", "()Ljava/security/KeyPair;");
		}
		/// <summary>
		/// Builds a new Java object through the no-argument Java constructor.
		/// </summary>
		public KeyPairGeneratorSpi() : base(ctor0) {}
		protected KeyPairGeneratorSpi(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public KeyPairGeneratorSpi(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public abstract void initialize(int arg0, SecureRandom arg1);
		public virtual void initialize(java.security.spec.AlgorithmParameterSpec arg0, SecureRandom arg1) {
			// Forwards the parameter spec and the random source in the order the descriptor lists
			// them.
			initialize_mid0.CallVoid(this, arg0, arg1);
		}
		public abstract KeyPair generateKeyPair();
	}
}
