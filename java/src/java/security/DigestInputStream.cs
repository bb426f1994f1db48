/*
 * Wraps Java's java.security.DigestInputStream, a filter stream whose reads pass bytes through a
 * MessageDigest while digesting is on. The public constructor runs the Java constructor with the
 * source stream and the digest. Every read then goes to the Java object, so the digest is updated
 * on the Java side.
 */
using Caffeine.Jni;
namespace java.security {
public class DigestInputStream : java.io.FilterInputStream {
	private static readonly JClass clazz;
	private static readonly JConstructor ctor0;
	private static readonly JMethod getMessageDigest_mid0;
	private static readonly JMethod on_mid1;
	private static readonly JMethod setMessageDigest_mid2;
	private static readonly JMethod toString_mid3;
	private static readonly JMethod read_mid4;
	private static readonly JMethod read_mid5;

	static DigestInputStream() {
		clazz = JClass.ForName("java/security/DigestInputStream");
		ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/security/MessageDigest;)V");
		getMessageDigest_mid0 = clazz.GetMethod("getMessageDigest", "()Ljava/security/MessageDigest;");
		on_mid1 = clazz.GetMethod("on", "(Z)V");
		setMessageDigest_mid2 = clazz.GetMethod("setMessageDigest", "(Ljava/security/MessageDigest;)V");
		toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		read_mid4 = clazz.GetMethod("read", "()I");
		read_mid5 = clazz.GetMethod("read", "([BII)I");
	}

	public DigestInputStream(java.io.InputStream arg0, MessageDigest arg1) : base(ctor0, new object[] { arg0, arg1 }) {}

	protected DigestInputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}

	public DigestInputStream(JObject other) : base(other) {}

	public static new JClass JClass => clazz;
	public virtual MessageDigest getMessageDigest() {
		var ret = new MessageDigestJNIImpl(getMessageDigest_mid0.CallObject(this));
		return ret;
	}

	/// <summary>
	/// on(false) turns digesting off so later reads leave the digest unchanged, and on(true) turns
	/// it back on.
	/// </summary>
	public virtual void on(bool arg0) => on_mid1.CallVoid(this, arg0);
	public virtual void setMessageDigest(MessageDigest arg0) => setMessageDigest_mid2.CallVoid(this, arg0);
	public override java.lang.String toString() {
		var ret = new java.lang.String(toString_mid3.CallObject(this));
		return ret;
	}

	/// <summary>
	/// Both read methods override the FilterInputStream versions, so reads made through a
	/// base-class reference still reach the Java DigestInputStream.
	/// </summary>
	public override int read() => read_mid4.CallInt(this);
	public override int read(byte[] arg0, int arg1, int arg2) => read_mid5.CallInt(this, arg0, arg1, arg2);
}
}
