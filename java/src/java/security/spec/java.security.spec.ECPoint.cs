#pragma warning disable 1591

namespace java.security.spec
{
	// <summary>
	// <para>This immutable class represents a point on an elliptic curve (EC). Computations defined in terms of these points, e.g. ECPoint addition, are agnostic about the coordinate system in which a particular point is described. While an implementation of this class might internally use a different representation (for example, projective or Jacobian coordinates, see 6), its API uses affine coordinates exclusively.</para>
	// <para>An instance of this class can be used to represent the point at infinity by setting affineX and affineY to <code>null</code>.</para>
	// </summary>
	// <see cref="ECParameterSpec">
	// </see>
	// <see cref="EllipticCurve">
	// </see>
	// <since>1.5</since>
	// <java-name>
	// java/security/spec/ECPoint
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/spec/ECPoint")]
	public partial class ECPoint : java.lang.Object
	{
		/// <summary>
		/// Static handles resolved once per process when the type is first touched.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getAffineX_mid0;
		private static readonly global::Caffeine.Jni.JMethod getAffineY_mid1;
		private static readonly global::Caffeine.Jni.JMethod equals_mid2;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid3;

		static ECPoint() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/spec/ECPoint");

		 // Both coordinates are BigInteger and passed as x then y.
		 ctor0 = clazz.GetConstructor ("(Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
		 getAffineX_mid0 = clazz.GetMethod ("getAffineX", "()Ljava/math/BigInteger;");
		 getAffineY_mid1 = clazz.GetMethod ("getAffineY", "()Ljava/math/BigInteger;");
		 equals_mid2 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
		 hashCode_mid3 = clazz.GetMethod ("hashCode", "()I");
		}


		// <java-name>
		// java/security/spec/ECPoint
		// </java-name>
		// <summary>
		// <para>Wraps JNI type for well typed interop.</para>
		// </summary>
		public ECPoint (global::java.math.BigInteger arg0, global::java.math.BigInteger arg1) : base (ctor0, new object[]{arg0, arg1}) {}

		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected ECPoint (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/security/spec/ECPoint
		// </java-name>
		public ECPoint (global::Caffeine.Jni.JObject other) : base (other) {}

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
		// <para>Returns the affine x-coordinate. Note: POINT_INFINITY has <code>affineX == null</code>.</para>
		// </summary>
		// <returns>
		// <para>the affine x-coordinate or <code>null</code> for the infinity point.</para>
		// </returns>
		// <java-name>
		// getAffineX
		// </java-name>
		public virtual global::java.math.BigInteger getAffineX()
		{
			// For the point at infinity Java returns null, yet this still constructs a wrapper
			// around the returned reference rather than returning null.
			return new global::java.math.BigInteger(getAffineX_mid0.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Returns the affine y-coordinate. Note: POINT_INFINITY has <code>affineY == null</code>.</para>
		// </summary>
		// <returns>
		// <para>the affine y-coordinate or <code>null</code> for the infinity point.</para>
		// </returns>
		// <java-name>
		// getAffineY
		// </java-name>
		public virtual global::java.math.BigInteger getAffineY()
		{
			// Same as getAffineX: the null returned for the infinity point is still wrapped.
			return new global::java.math.BigInteger(getAffineY_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}

		public override bool equals(global::java.lang.Object arg0)
		{
			// Coordinate comparison is left to Java, so points with equal coordinates compare
			// equal across distinct wrappers.
			return equals_mid2.CallBoolean((global::Caffeine.Jni.JObject)this, arg0);
		}

		public override int hashCode()
		{
			// Delegated to Java so it stays consistent with equals.
			return hashCode_mid3.CallInt((global::Caffeine.Jni.JObject)this);
		}
	}
}
