namespace java.util.zip {
/// <summary>
/// Managed proxy for a java.util.zip.ZipEntry; every member forwards to the Java object through
/// cached JNI handles.
/// </summary>
public class ZipEntry : java.lang.Object, java.lang.Cloneable
/*MethodBuilder.GetOverrideByArguments match0*/
{
private static readonly Caffeine.Jni.JClass clazz;


	// Begin Class Header CreateConstructors
	static ZipEntry() {
		// The class lookup must come first, because every constructor and method handle below is
		// resolved against it. If the Java class or any signature is missing, the static
		// constructor throws and the type can no longer be used.
		clazz = Caffeine.Jni.JClass.ForName("java/util/zip/ZipEntry");
		// Descriptor strings must match the Java signatures exactly: "(J)V" takes a Java long and
		// returns void. A typo fails at type load, not at call time.
		ctor0 = clazz.GetConstructor("(Ljava/util/zip/ZipEntry;)V");
		ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
		getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
		getMethod_mid2 = clazz.GetMethod("getMethod", "()I");
		getSize_mid3 = clazz.GetMethod("getSize", "()J");
		setSize_mid4 = clazz.GetMethod("setSize", "(J)V");
		isDirectory_mid5 = clazz.GetMethod("isDirectory", "()Z");
		getComment_mid6 = clazz.GetMethod("getComment", "()Ljava/lang/String;");
		getCompressedSize_mid7 = clazz.GetMethod("getCompressedSize", "()J");
		getCrc_mid8 = clazz.GetMethod("getCrc", "()J");
		getExtra_mid9 = clazz.GetMethod("getExtra", "()[B");
		getTime_mid10 = clazz.GetMethod("getTime", "()J");
		setComment_mid11 = clazz.GetMethod("setComment", "(Ljava/lang/String;)V");
		setCompressedSize_mid12 = clazz.GetMethod("setCompressedSize", "(J)V");
		setCrc_mid13 = clazz.GetMethod("setCrc", "(J)V");
		setExtra_mid14 = clazz.GetMethod("setExtra", "([B)V");
		setMethod_mid15 = clazz.GetMethod("setMethod", "(I)V");
		setTime_mid16 = clazz.GetMethod("setTime", "(J)V");
		toString_mid17 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		hashCode_mid18 = clazz.GetMethod("hashCode", "()I");
	}
	/// <summary>
	/// Mirrors the Java constant for an uncompressed entry and is passed to setMethod. It is a
	/// managed copy, so it must be kept equal to the Java value by hand.
	/// </summary>
	public static readonly int STORED = 0;
	/// <summary>
	/// Mirrors the Java constant for a deflate-compressed entry; the same rule as STORED applies.
	/// </summary>
	public static readonly int DEFLATED = 8;
	/// <summary>
	/// Declared after the static constructor that assigns them. That is legal because static
	/// readonly fields may be set anywhere in the static constructor.
	/// </summary>
	private static readonly Caffeine.Jni.JConstructor ctor0, ctor1;
	private static readonly Caffeine.Jni.JMethod clone_mid0;
	private static readonly Caffeine.Jni.JMethod getName_mid1;
	private static readonly Caffeine.Jni.JMethod getMethod_mid2;
	private static readonly Caffeine.Jni.JMethod getSize_mid3;
	private static readonly Caffeine.Jni.JMethod setSize_mid4;
	private static readonly Caffeine.Jni.JMethod isDirectory_mid5;
	private static readonly Caffeine.Jni.JMethod getComment_mid6;
	private static readonly Caffeine.Jni.JMethod getCompressedSize_mid7;
	private static readonly Caffeine.Jni.JMethod getCrc_mid8;
	private static readonly Caffeine.Jni.JMethod getExtra_mid9;
	private static readonly Caffeine.Jni.JMethod getTime_mid10;
	private static readonly Caffeine.Jni.JMethod setComment_mid11;
	private static readonly Caffeine.Jni.JMethod setCompressedSize_mid12;
	private static readonly Caffeine.Jni.JMethod setCrc_mid13;
	private static readonly Caffeine.Jni.JMethod setExtra_mid14;
	private static readonly Caffeine.Jni.JMethod setMethod_mid15;
	private static readonly Caffeine.Jni.JMethod setTime_mid16;
	private static readonly Caffeine.Jni.JMethod toString_mid17;
	private static readonly Caffeine.Jni.JMethod hashCode_mid18;
	/// <summary>
	/// Copy constructor: the Java side copies the fields of arg0 into a new entry.
	/// </summary>
	public ZipEntry(ZipEntry arg0) : base(ctor0, new object[]{arg0}) {}
	public ZipEntry(java.lang.String arg0) : base(ctor1, new object[]{arg0}) {}
	// End Class Header CreateConstructors

	protected ZipEntry(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
	
	/// <summary>
	/// Wraps an existing Java reference without creating a new Java object. Accessors wrap return
	/// values this way.
	/// </summary>
	public ZipEntry(Caffeine.Jni.JObject other) : base(other) {}
	
	// Begin Class Header CreateProperties
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	// End Class Header CreateProperties

	// Begin Class Header CreateMethods
	// Begin Method Header CreateMethod
// java.lang.Object java/util/zip/ZipEntry.clone()
/*MethodBuilder.Create()*/
		public virtual java.lang.Object clone() {
		// The result is wrapped as a plain java.lang.Object, so callers must rewrap it, e.g. new
		// ZipEntry(result), to use it as an entry.
		java.lang.Object _rtn = new java.lang.Object(clone_mid0.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/zip/ZipEntry.getName()
/*MethodBuilder.Create()*/
		public virtual java.lang.String getName() {
		// Each returned Java string is wrapped in a fresh managed object, so two calls give two
		// distinct wrappers.
		java.lang.String _rtn = new java.lang.String(getName_mid1.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// int java/util/zip/ZipEntry.getMethod()
/*MethodBuilder.Create()*/
		public virtual int getMethod() {
		int _rtn = getMethod_mid2.CallInt(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// long java/util/zip/ZipEntry.getSize()
/*MethodBuilder.Create()*/
		public virtual long getSize() {
		// A Java long maps directly onto a C# long, so sizes pass through unchanged, including a
		// negative value for an unknown size.
		long _rtn = getSize_mid3.CallLong(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setSize(long)
/*MethodBuilder.Create()*/
		public virtual void setSize(long arg0) {
		setSize_mid4.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// boolean java/util/zip/ZipEntry.isDirectory()
/*MethodBuilder.Create()*/
		public virtual bool isDirectory() {
		bool _rtn = isDirectory_mid5.CallBoolean(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/zip/ZipEntry.getComment()
/*MethodBuilder.Create()*/
		public virtual java.lang.String getComment() {
		java.lang.String _rtn = new java.lang.String(getComment_mid6.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// long java/util/zip/ZipEntry.getCompressedSize()
/*MethodBuilder.Create()*/
		public virtual long getCompressedSize() {
		long _rtn = getCompressedSize_mid7.CallLong(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// long java/util/zip/ZipEntry.getCrc()
/*MethodBuilder.Create()*/
		public virtual long getCrc() {
		// The CRC comes back in a long so that the unsigned 32-bit value stays non-negative; for
		// example, 0xFFFFFFFF arrives as 4294967295.
		long _rtn = getCrc_mid8.CallLong(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// byte[] java/util/zip/ZipEntry.getExtra()
/*MethodBuilder.Create()*/
		public virtual byte[] getExtra() {
		// The Java byte[] is wrapped and its elements are returned as a managed byte[]. Changes to
		// that array are not written back; use setExtra instead.
		Caffeine.Jni.JObject temp = getExtra_mid9.CallObject(this, new object[]{}); Caffeine.Jni.JByteArray _rtnArray = new Caffeine.Jni.JByteArray(temp); return (byte[])_rtnArray.Elements;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// long java/util/zip/ZipEntry.getTime()
/*MethodBuilder.Create()*/
		public virtual long getTime() {
		long _rtn = getTime_mid10.CallLong(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setComment(java.lang.String)
/*MethodBuilder.Create()*/
		public virtual void setComment(java.lang.String arg0) {
		setComment_mid11.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setCompressedSize(long)
/*MethodBuilder.Create()*/
		public virtual void setCompressedSize(long arg0) {
		setCompressedSize_mid12.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setCrc(long)
/*MethodBuilder.Create()*/
		public virtual void setCrc(long arg0) {
		setCrc_mid13.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setExtra(byte[])
/*MethodBuilder.Create()*/
		public virtual void setExtra(byte[] arg0) {
		// The managed array is handed to the bridge as a plain argument, and its conversion to a
		// Java byte[] happens there.
		setExtra_mid14.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setMethod(int)
/*MethodBuilder.Create()*/
		public virtual void setMethod(int arg0) {
		// Expects STORED or DEFLATED, above.
		setMethod_mid15.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/zip/ZipEntry.setTime(long)
/*MethodBuilder.Create()*/
		public virtual void setTime(long arg0) {
		setTime_mid16.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/zip/ZipEntry.toString()
/*MethodBuilder.Create()*/
		public override java.lang.String toString() {
		// Overrides the base proxy so that Java's own ZipEntry.toString is used.
		java.lang.String _rtn = new java.lang.String(toString_mid17.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// int java/util/zip/ZipEntry.hashCode()
/*MethodBuilder.Create()*/
		public override int hashCode() {
		int _rtn = hashCode_mid18.CallInt(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// End Class Header CreateMethods
}	
}
