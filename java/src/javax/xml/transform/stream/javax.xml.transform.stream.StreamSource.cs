/*
 * Lets C# code create and drive a Java StreamSource object through JNI. The static constructor
 * resolves the Java class and one handle per constructor and method from its JNI type descriptor.
 * Each C# constructor or method then passes its arguments, in order, to the matching handle. The
 * handles are static and shared by every instance, so the type initializer must finish before any
 * instance exists. Getters that return objects wrap the Java reference in the C# wrapper for the
 * declared type.
 */
using Caffeine.Jni;

//----------------------------------------------------------
// StreamSource : class
//----------------------------------------------------------

namespace javax.xml.transform.stream {
	using org.w3c.dom;


	public class StreamSource : java.lang.Object
	,javax.xml.transform.Source
	{

	/// <summary>
	/// Resolved once in the static constructor and shared by all instances; every constructor and
	/// method handle below is looked up from it.
	/// </summary>
	private static readonly JClass clazz;
	private static readonly JConstructor ctor0;
	private static readonly JConstructor ctor1;
	private static readonly JConstructor ctor2;
	private static readonly JConstructor ctor3;
	private static readonly JConstructor ctor4;
	private static readonly JConstructor ctor5;
	private static readonly JConstructor ctor6;
	private static readonly JMethod getInputStream_mid0;
	private static readonly JMethod getPublicId_mid1;
	private static readonly JMethod getSystemId_mid2;
	private static readonly JMethod setPublicId_mid3;
	private static readonly JMethod setSystemId_mid4;
	private static readonly JMethod setSystemId_mid5;
	private static readonly JMethod setInputStream_mid6;
	private static readonly JMethod getReader_mid7;
	private static readonly JMethod setReader_mid8;

	/// <summary>
	/// Each descriptor must match a real Java signature, e.g.
	/// "(Ljava/io/Reader;Ljava/lang/String;)V" takes a Reader then a String and returns void. If a
	/// lookup here throws, the C# runtime raises TypeInitializationException and the type stays
	/// unusable.
	/// </summary>
	static StreamSource()
	{
		clazz = JClass.ForName("javax/xml/transform/stream/StreamSource");
		ctor0 = clazz.GetConstructor("(Ljava/io/Reader;)V");
		ctor1 = clazz.GetConstructor("(Ljava/io/Reader;Ljava/lang/String;)V");
		ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
		ctor3 = clazz.GetConstructor("(Ljava/io/File;)V");
		ctor4 = clazz.GetConstructor("()V");
		ctor5 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
		ctor6 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/lang/String;)V");
		getInputStream_mid0 = clazz.GetMethod("getInputStream", "()Ljava/io/InputStream;");
		getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
		getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
		setPublicId_mid3 = clazz.GetMethod("setPublicId", "(Ljava/lang/String;)V");
		// The two setSystemId overloads share a name and differ only in descriptor, so mid4 must
		// stay paired with the File overload and mid5 with the String one.
		setSystemId_mid4 = clazz.GetMethod("setSystemId", "(Ljava/io/File;)V");
		setSystemId_mid5 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
		setInputStream_mid6 = clazz.GetMethod("setInputStream", "(Ljava/io/InputStream;)V");
		getReader_mid7 = clazz.GetMethod("getReader", "()Ljava/io/Reader;");
		setReader_mid8 = clazz.GetMethod("setReader", "(Ljava/io/Reader;)V");
	}

	public StreamSource(java.io.Reader arg0) : base(ctor0, new object[]{arg0})
	{
	}

	/// <summary>
	/// Arguments go into the array in descriptor order, Reader then String; swapping them would not
	/// match ctor1.
	/// </summary>
	public StreamSource(java.io.Reader arg0, java.lang.String arg1) : base(ctor1, new object[]{arg0, arg1})
	{
	}

	public StreamSource(java.lang.String arg0) : base(ctor2, new object[]{arg0})
	{
	}

	public StreamSource(java.io.File arg0) : base(ctor3, new object[]{arg0})
	{
	}

	public StreamSource() : base(ctor4, new object[0])
	{
	}

	public StreamSource(java.io.InputStream arg0) : base(ctor5, new object[]{arg0})
	{
	}

	public StreamSource(java.io.InputStream arg0, java.lang.String arg1) : base(ctor6, new object[]{arg0, arg1})
	{
	}

	/// <summary>
	/// Lets a subclass supply its own constructor handle and arguments instead of the fixed ones
	/// above.
	/// </summary>
	protected StreamSource(JConstructor ctr, params object[] args) : base(ctr, args)
	{
	}

	/// <summary>
	/// Wraps an existing Java object reference instead of creating a new Java object.
	/// </summary>
	public StreamSource(JObject other) : base(other)
	{
	}

	public static JClass JClass {
		get {
			return clazz;
		}
	}

	/// <summary>
	/// Builds InputStreamJNIImpl around the returned reference so the caller receives it through
	/// the declared java.io.InputStream type.
	/// </summary>
	public virtual java.io.InputStream getInputStream()
	{
		java.io.InputStreamJNIImpl ret = new java.io.InputStreamJNIImpl(getInputStream_mid0.CallObject(this, new object[0]));
		return ret;
	}

	public virtual java.lang.String getPublicId()
	{
		java.lang.String ret = new java.lang.String(getPublicId_mid1.CallObject(this, new object[0]));
		return ret;
	}

	public virtual java.lang.String getSystemId()
	{
		java.lang.String ret = new java.lang.String(getSystemId_mid2.CallObject(this, new object[0]));
		return ret;
	}

	public virtual void setPublicId(java.lang.String arg0)
	{
		setPublicId_mid3.CallVoid(this, new object[]{arg0});
	}

	public virtual void setSystemId(java.io.File arg0)
	{
		setSystemId_mid4.CallVoid(this, new object[]{arg0});
	}

	public virtual void setSystemId(java.lang.String arg0)
	{
		setSystemId_mid5.CallVoid(this, new object[]{arg0});
	}

	public virtual void setInputStream(java.io.InputStream arg0)
	{
		setInputStream_mid6.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// Builds ReaderJNIImpl around the returned reference, the same way getInputStream does for
	/// streams.
	/// </summary>
	public virtual java.io.Reader getReader()
	{
		java.io.ReaderJNIImpl ret = new java.io.ReaderJNIImpl(getReader_mid7.CallObject(this, new object[0]));
		return ret;
	}

	public virtual void setReader(java.io.Reader arg0)
	{
		setReader_mid8.CallVoid(this, new object[]{arg0});
	}

	}
}
