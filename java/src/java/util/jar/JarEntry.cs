namespace java.util.jar {
/// <summary>
/// Proxy for java.util.jar.JarEntry. It has its own class handle, which hides the ZipEntry one, so
/// its JClass reports the jar type.
/// </summary>
public class JarEntry : java.util.zip.ZipEntry
/*MethodBuilder.GetOverrideByArguments match0*/
{
private static readonly Caffeine.Jni.JClass clazz;


	// Begin Class Header CreateConstructors
	static JarEntry() {
		// Inherited ZipEntry handles still resolve against the zip class. Because the JVM
		// dispatches virtually, calling them on a JarEntry still reaches JarEntry overrides.
		clazz = Caffeine.Jni.JClass.ForName("java/util/jar/JarEntry");
		ctor0 = clazz.GetConstructor("(Ljava/util/jar/JarEntry;)V");
		ctor1 = clazz.GetConstructor("(Ljava/util/zip/ZipEntry;)V");
		ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
		getCertificates_mid0 = clazz.GetMethod("getCertificates", "()[Ljava/security/cert/Certificate;");
		getAttributes_mid1 = clazz.GetMethod("getAttributes", "()Ljava/util/jar/Attributes;");
		getCodeSigners_mid2 = clazz.GetMethod("getCodeSigners", "()[Ljava/security/CodeSigner;");
	}
	private static readonly Caffeine.Jni.JConstructor ctor0, ctor1, ctor2;
	private static readonly Caffeine.Jni.JMethod getCertificates_mid0;
	private static readonly Caffeine.Jni.JMethod getAttributes_mid1;
	private static readonly Caffeine.Jni.JMethod getCodeSigners_mid2;
	public JarEntry(JarEntry arg0) : base(ctor0, new object[]{arg0}) {}
	/// <summary>
	/// This lets an entry read through zip APIs be upgraded to a JarEntry by copying its fields.
	/// </summary>
	public JarEntry(java.util.zip.ZipEntry arg0) : base(ctor1, new object[]{arg0}) {}
	public JarEntry(java.lang.String arg0) : base(ctor2, new object[]{arg0}) {}
	// End Class Header CreateConstructors

	protected JarEntry(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
	
	/// <summary>
	/// Use this to view an existing Java JarEntry reference without copying it.
	/// </summary>
	public JarEntry(Caffeine.Jni.JObject other) : base(other) {}
	
	// Begin Class Header CreateProperties
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	// End Class Header CreateProperties

	// Begin Class Header CreateMethods
	// Begin Method Header CreateMethod
// java.security.cert.Certificate[] java/util/jar/JarEntry.getCertificates()
/*MethodBuilder.Create()*/
		public virtual java.security.cert.Certificate[] getCertificates() {
		// The element cast expects the bridge to have produced CertificateJNIImpl elements; any
		// other element type makes the cast throw at runtime.
		Caffeine.Jni.JObject temp = getCertificates_mid0.CallObject(this, new object[]{}); Caffeine.Jni.JObjectArray _rtnArray = new Caffeine.Jni.JObjectArray(temp); return (java.security.cert.CertificateJNIImpl[])_rtnArray.Elements;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.util.jar.Attributes java/util/jar/JarEntry.getAttributes()
/*MethodBuilder.Create()*/
		public virtual Attributes getAttributes() {
		Attributes _rtn = new Attributes(getAttributes_mid1.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.security.CodeSigner[] java/util/jar/JarEntry.getCodeSigners()
/*MethodBuilder.Create()*/
		public virtual java.security.CodeSigner[] getCodeSigners() {
		// Same as getCertificates, but here the elements are cast to the CodeSigner array type.
		Caffeine.Jni.JObject temp = getCodeSigners_mid2.CallObject(this, new object[]{}); Caffeine.Jni.JObjectArray _rtnArray = new Caffeine.Jni.JObjectArray(temp); return (java.security.CodeSigner[])_rtnArray.Elements;
	}
	// End Method Header CreateMethod

	// End Class Header CreateMethods
}	
}
