#pragma warning disable 1591

namespace java.security
{
	// <summary>
	// <para>A Timestamp consists of a timestamping certificate chain (cert path) and a timestamp. The chain is a CertPath that includes the timestamping certificate as well as its certificate chain identifying a timestamping authority. The timestamp is the time at which the timestamping authority (TSA) generated the timestamping token.</para>
	// <para>It is possible to subclass Timestamp to add new fields, such as a a tSTInfo which you might want to define for your timestamping encoding format.</para>
	// </summary>
	// <since>1.2</since>
	// <java-name>
	// java/security/Timestamp
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/Timestamp")]
	public sealed partial class Timestamp : java.lang.Object, global::java.io.Serializable
	{
		/// <summary>
		/// Handles resolved once in the static constructor; every instance shares them, so a wrong
		/// JNI signature fails when the type is first used, not at the call site.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getSignerCertPath_mid0;
		private static readonly global::Caffeine.Jni.JMethod getTimestamp_mid1;
		private static readonly global::Caffeine.Jni.JMethod equals_mid2;
		private static readonly global::Caffeine.Jni.JMethod toString_mid3;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid4;

		static Timestamp() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/Timestamp");

		 // The descriptor fixes argument order as Date then CertPath, matching the public
		 // constructor's arg0 and arg1.
		 ctor0 = clazz.GetConstructor ("(Ljava/util/Date;Ljava/security/cert/CertPath;)V");
		 getSignerCertPath_mid0 = clazz.GetMethod ("getSignerCertPath", "()Ljava/security/cert/CertPath;");
		 getTimestamp_mid1 = clazz.GetMethod ("getTimestamp", "()Ljava/util/Date;");
		 equals_mid2 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
		 toString_mid3 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
		 hashCode_mid4 = clazz.GetMethod ("hashCode", "()I");
		}


		// <java-name>
		// java/security/Timestamp
		// </java-name>
		// <summary>
		// <para>Wraps JNI type for well typed interop.</para>
		// </summary>
		public Timestamp (global::java.util.Date arg0, global::java.security.cert.CertPath arg1) : base (ctor0, new object[]{arg0, arg1}) {}

		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected Timestamp (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/security/Timestamp
		// </java-name>
		public Timestamp (global::Caffeine.Jni.JObject other) : base (other) {}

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

		/// <summary>
		/// The result is wrapped in CertPathJNIImpl because CertPath is abstract on the Java side;
		/// the concrete Java type is not preserved.
		/// </summary>
		public global::java.security.cert.CertPath getSignerCertPath()
		{
			return new global::java.security.cert.CertPathJNIImpl(getSignerCertPath_mid0.CallObject((global::Caffeine.Jni.JObject)this));
		}

		public global::java.util.Date getTimestamp()
		{
			// Always builds a new wrapper, so two calls yield distinct .NET objects over the
			// returned reference.
			return new global::java.util.Date(getTimestamp_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}

		/// <summary>
		/// Equality is decided by the Java equals, not by .NET reference identity.
		/// </summary>
		public override bool equals(global::java.lang.Object arg0)
		{
			return equals_mid2.CallBoolean((global::Caffeine.Jni.JObject)this, arg0);
		}

		public override global::java.lang.String toString()
		{
			return new global::java.lang.String(toString_mid3.CallObject((global::Caffeine.Jni.JObject)this));
		}

		/// <summary>
		/// Kept in step with equals by delegating both to Java, so hashing stays consistent with
		/// equality.
		/// </summary>
		public override int hashCode()
		{
			return hashCode_mid4.CallInt((global::Caffeine.Jni.JObject)this);
		}
	}
}
