#pragma warning disable 1591

namespace java.security.spec
{
	// <summary>
	// <para>This immutable class specifies an elliptic curve (EC) private key with its associated parameters.</para>
	// </summary>
	// <see cref="java.security.spec.ECParameterSpec">
	// </see>
	// <see cref="ECPoint">
	// </see>
	// <see cref="EllipticCurve">
	// </see>
	// <see cref="KeySpec">
	// </see>
	// <since>1.5</since>
	// <java-name>
	// java/security/spec/ECPrivateKeySpec
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/spec/ECPrivateKeySpec")]
	public partial class ECPrivateKeySpec : java.lang.Object, global::java.security.@spec.KeySpec
	{
		/// <summary>
		/// Handles are shared by all instances and subclasses; the protected constructor lets
		/// subclasses reuse them.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getParams_mid0;
		private static readonly global::Caffeine.Jni.JMethod getS_mid1;

		static ECPrivateKeySpec() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/spec/ECPrivateKeySpec");

		 // Descriptor order is BigInteger then ECParameterSpec, so the private value S comes first
		 // in the public constructor.
		 ctor0 = clazz.GetConstructor ("(Ljava/math/BigInteger;Ljava/security/spec/ECParameterSpec;)V");
		 getParams_mid0 = clazz.GetMethod ("getParams", "()Ljava/security/spec/ECParameterSpec;");
		 getS_mid1 = clazz.GetMethod ("getS", "()Ljava/math/BigInteger;");
		}


		// <java-name>
		// java/security/spec/ECPrivateKeySpec
		// </java-name>
		// <summary>
		// <para>Wraps JNI type for well typed interop.</para>
		// </summary>
		public ECPrivateKeySpec (global::java.math.BigInteger arg0, global::java.security.@spec.ECParameterSpec arg1) : base (ctor0, new object[]{arg0, arg1}) {}

		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected ECPrivateKeySpec (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/security/spec/ECPrivateKeySpec
		// </java-name>
		public ECPrivateKeySpec (global::Caffeine.Jni.JObject other) : base (other) {}

		/// <summary>
		/// <para>Gets the Java class for this type.</para>
		/// </summary>
		/// <returns>
		/// <para>The Java class.</para>
		/// </returns>
		public static global::Caffeine.Jni.JClass JClass {
		 get {
		  return clazz;
		 }
		}

		// <summary>
		// <para>Returns the associated parameters for this private key.</para>
		// </summary>
		// <returns>
		// <para>the EC parameters (the <code>params</code> field). This is an immutable value.</para>
		// </returns>
		// <java-name>
		// getParams
		// </java-name>
		public virtual global::java.security.@spec.ECParameterSpec getParams()
		{
			// Wraps the returned reference directly in ECParameterSpec rather than an
			// implementation type, so it depends on that wrapper accepting a JObject.
			return new global::java.security.@spec.ECParameterSpec(getParams_mid0.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Returns the private value <code>S</code>.</para>
		// </summary>
		// <returns>
		// <para>the private value <code>S</code></para>
		// </returns>
		// <java-name>
		// getS
		// </java-name>
		public virtual global::java.math.BigInteger getS()
		{
			// A new BigInteger wrapper is made on every call.
			return new global::java.math.BigInteger(getS_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}
	}
}
