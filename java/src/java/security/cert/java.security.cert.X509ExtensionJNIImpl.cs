#pragma warning disable 1591

namespace java.security.cert
{
	// <summary>
	// <para>An interface to access the critical and non-critical extensions of an X.509 certificate.</para>
	// <para>Certificate extensions are introduced in version 3 of the X.509 standard. Here is the format of the ASN.1 definition of an extension:</para>
	// <para><code>Extension ::= SEQUENCE { extnId OBJECT IDENTIFIER, critical BOOLEAN DEFAULT FALSE, extnValue OCTET STRING } </code></para>
	// For more information about X.509 version 3 extensions, see <a href="http://www.ietf.org/rfc/rfc5280.txt">RFC 5280: Internet X.509 Public Key Infrastructure Certificate and CRL Profile</a>.
	// </summary>
	// <see cref="X509Certificate">
	// </see>
	// <since>1.2</since>
	// <java-name>
	// java/security/cert/X509Extension
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/cert/X509Extension")]
	public sealed partial class X509ExtensionJNIImpl : java.lang.Object, X509Extension
	{
		/// <summary>
		/// Extension access is bound through the interface class, so the call dispatches to
		/// whatever concrete certificate type the wrapped object is.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod getExtensionValue_mid0;
		private static readonly global::Caffeine.Jni.JMethod getCriticalExtensionOIDs_mid1;
		private static readonly global::Caffeine.Jni.JMethod getNonCriticalExtensionOIDs_mid2;
		private static readonly global::Caffeine.Jni.JMethod hasUnsupportedCriticalExtension_mid3;

		static X509ExtensionJNIImpl() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/cert/X509Extension");

		 // The OID is passed as a Java String; the returned bytes are the DER-encoded octet
		 // string, not the raw extension value, so callers must unwrap one layer.
		 getExtensionValue_mid0 = clazz.GetMethod ("getExtensionValue", "(Ljava/lang/String;)[B");
		 getCriticalExtensionOIDs_mid1 = clazz.GetMethod ("getCriticalExtensionOIDs", "()Ljava/util/Set;");
		 getNonCriticalExtensionOIDs_mid2 = clazz.GetMethod ("getNonCriticalExtensionOIDs", "()Ljava/util/Set;");
		 hasUnsupportedCriticalExtension_mid3 = clazz.GetMethod ("hasUnsupportedCriticalExtension", "()Z");
		}


		// <java-name>
		// java/security/cert/X509Extension
		// </java-name>
		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		public X509ExtensionJNIImpl (global::Caffeine.Jni.JObject other) : base (other) {}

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
		// <para>Gets the DER-encoded OCTET string for the extension value (<code>extnValue</code>) identified by the passed-in <code>oid</code> String. The <code>oid</code> string is represented by a set of positive whole numbers separated by periods, and is validated against the <code>numericString</code> ASN.1 syntax (see Section 1.21 of the ASN.1 Standard for syntax information for the "numericString" ASN.1 type).</para>
		// </summary>
		// <returns>
		// <para>the DER-encoded octet string of the extension value.</para>
		// </returns>
		// <java-name>
		// getExtensionValue
		// </java-name>
		public byte[] getExtensionValue(global::java.lang.String arg0)
		{
			// Java returns null when no extension has this OID; a null result is returned as null.
			var obj = getExtensionValue_mid0.CallObject((global::Caffeine.Jni.JObject)this, arg0);
			if (obj == null)
				return null;
			// Elements copies the Java array into a managed byte array.
			var arr = new global::Caffeine.Jni.JByteArray(obj);
			return (byte[])arr.Elements;
		}

		// <summary>
		// <para>Gets a Set of the OID strings for the extension(s) marked CRITICAL in the certificate managed by this object implementation.</para>
		// </summary>
		// <returns>
		// <para>a Set of the OID strings for the extension(s) marked CRITICAL in the certificate managed by this object implementation.</para>
		// </returns>
		// <java-name>
		// getCriticalExtensionOIDs
		// </java-name>
		public global::java.util.Set getCriticalExtensionOIDs()
		{
			// The set is wrapped as SetJNIImpl; its elements are still Java references to OID
			// strings.
			return new global::java.util.SetJNIImpl(getCriticalExtensionOIDs_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Gets a Set of the OID strings for the extension(s) marked NON-CRITICAL in the certificate managed by this object implementation.</para>
		// </summary>
		// <returns>
		// <para>a Set of the OID strings for the extension(s) marked NON-CRITICAL in the certificate managed by this object implementation.</para>
		// </returns>
		// <java-name>
		// getNonCriticalExtensionOIDs
		// </java-name>
		public global::java.util.Set getNonCriticalExtensionOIDs()
		{
			// Same wrapping as the critical set; the two sets together cover every extension
			// present.
			return new global::java.util.SetJNIImpl(getNonCriticalExtensionOIDs_mid2.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Indicates whether the X.509 certificate has any unrecognized extension(s) marked CRITICAL.</para>
		// </summary>
		// <returns>
		// <para>true if the certificate has any unrecognized CRITICAL extension(s), or false otherwise.</para>
		// </returns>
		// <java-name>
		// hasUnsupportedCriticalExtension
		// </java-name>
		public bool hasUnsupportedCriticalExtension()
		{
			// True means the certificate carries a critical extension the Java implementation does
			// not recognise.
			return hasUnsupportedCriticalExtension_mid3.CallBoolean((global::Caffeine.Jni.JObject)this);
		}
	}
}
