/*
 * Wraps Java's java.security.UnresolvedPermission, which stands for a permission whose class was
 * not loaded when a policy was read. It holds a type name, a target name, actions and signer
 * certificates. The public constructor passes these four values to the Java constructor, and the
 * getUnresolved accessors read them back. The Permission overrides forward equals, hashCode,
 * getActions, implies and newPermissionCollection to Java.
 */
using Caffeine.Jni;
namespace java.security {
public sealed class UnresolvedPermission : Permission, java.io.Serializable {
	private static readonly JClass clazz;
	private static readonly JConstructor ctor0;
	private static readonly JMethod getUnresolvedActions_mid0;
	private static readonly JMethod getUnresolvedCerts_mid1;
	private static readonly JMethod getUnresolvedName_mid2;
	private static readonly JMethod getUnresolvedType_mid3;
	private static readonly JMethod equals_mid4;
	private static readonly JMethod toString_mid5;
	private static readonly JMethod hashCode_mid6;
	private static readonly JMethod getActions_mid7;
	private static readonly JMethod implies_mid8;
	private static readonly JMethod newPermissionCollection_mid9;

	static UnresolvedPermission() {
		clazz = JClass.ForName("java/security/UnresolvedPermission");
		ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;[Ljava/security/cert/Certificate;)V");
		getUnresolvedActions_mid0 = clazz.GetMethod("getUnresolvedActions", "()Ljava/lang/String;");
		getUnresolvedCerts_mid1 = clazz.GetMethod("getUnresolvedCerts", "()[Ljava/security/cert/Certificate;");
		getUnresolvedName_mid2 = clazz.GetMethod("getUnresolvedName", "()Ljava/lang/String;");
		getUnresolvedType_mid3 = clazz.GetMethod("getUnresolvedType", "()Ljava/lang/String;");
		equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
		getActions_mid7 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
		implies_mid8 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
		newPermissionCollection_mid9 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
	}

	/// <summary>
	/// The argument order is type, name, actions, certificates, matching the descriptor. The four
	/// are packed into one object array for the Java constructor.
	/// </summary>
	public UnresolvedPermission(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.security.cert.Certificate[] arg3) : base(ctor0, new object[] { arg0, arg1, arg2, arg3 }) {}

	protected UnresolvedPermission(JConstructor ctr, params object[] args) : base(ctr, args) {}

	public UnresolvedPermission(JObject other) : base(other) {}

	public static new JClass JClass => clazz;

	public java.lang.String getUnresolvedActions() {
		var ret = new java.lang.String(getUnresolvedActions_mid0.CallObject(this));
		return ret;
	}

	/// <summary>
	/// The Java certificate array arrives as a JObjectArray, and its Elements are cast to
	/// CertificateJNIImpl[] and returned as Certificate[] through array covariance. Storing a
	/// Certificate subtype that is not a CertificateJNIImpl into the returned array throws
	/// ArrayTypeMismatchException.
	/// </summary>
	public java.security.cert.Certificate[] getUnresolvedCerts() {
		var ret = new JObjectArray(getUnresolvedCerts_mid1.CallObject(this));
		return (java.security.cert.CertificateJNIImpl[])ret.Elements;
	}

	public java.lang.String getUnresolvedName() {
		var ret = new java.lang.String(getUnresolvedName_mid2.CallObject(this));
		return ret;
	}

	public java.lang.String getUnresolvedType() {
		var ret = new java.lang.String(getUnresolvedType_mid3.CallObject(this));
		return ret;
	}

	public override bool equals(java.lang.Object arg0) => equals_mid4.CallBoolean(this, arg0);
	public override java.lang.String toString() {
		var ret = new java.lang.String(toString_mid5.CallObject(this));
		return ret;
	}

	public override int hashCode() => hashCode_mid6.CallInt(this);
	/// <summary>
	/// This is the Permission override. The actions given to the constructor are read with
	/// getUnresolvedActions instead.
	/// </summary>
	public override java.lang.String getActions() {
		var ret = new java.lang.String(getActions_mid7.CallObject(this));
		return ret;
	}

	public override bool implies(Permission arg0) => implies_mid8.CallBoolean(this, arg0);
	/// <summary>
	/// The Java collection is wrapped in PermissionCollectionJNIImpl, the general wrapper, rather
	/// than a type tied to this permission.
	/// </summary>
	public override PermissionCollection newPermissionCollection() {
		var ret = new PermissionCollectionJNIImpl(newPermissionCollection_mid9.CallObject(this));
		return ret;
	}
}
}
