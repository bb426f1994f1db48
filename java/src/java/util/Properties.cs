/*
 * Wraps java/util/Properties as a subclass of the Hashtable wrapper, adding string-keyed get and
 * set calls and the methods that read, print and write the table. Each overloaded Java method gets
 * its own handle, chosen by JVM descriptor in the static constructor. C# overload resolution on
 * the argument types then picks the matching handle, as with the two load, list and store forms.
 * Provider derives from this class and overrides getProperty(String) and load(InputStream).
 */
using java.lang;
using java.io;
using java.security;
using javax.security.auth;
using javax.security.auth.callback;
namespace java.util {
/// <class/>
/// <description>
/// This class provides wrappers for methods in java.util.Properties. 
/// </description>
public class Properties : java.util.Hashtable {

	private static readonly Caffeine.Jni.JClass clazz;
	private static readonly Caffeine.Jni.JConstructor ctor0;
	private static readonly Caffeine.Jni.JConstructor ctor1;
	/// <summary>
	/// getProperty_mid1 and getProperty_mid2 belong to distinct Java overloads. Each must stay
	/// paired with the C# overload whose parameters match its descriptor.
	/// </summary>
	private static readonly Caffeine.Jni.JMethod setProperty_mid0;
	private static readonly Caffeine.Jni.JMethod getProperty_mid1;
	private static readonly Caffeine.Jni.JMethod getProperty_mid2;
	private static readonly Caffeine.Jni.JMethod load_mid3;
	private static readonly Caffeine.Jni.JMethod load_mid4;
	private static readonly Caffeine.Jni.JMethod list_mid5;
	private static readonly Caffeine.Jni.JMethod list_mid6;
	private static readonly Caffeine.Jni.JMethod loadFromXML_mid7;
	private static readonly Caffeine.Jni.JMethod propertyNames_mid8;
	private static readonly Caffeine.Jni.JMethod save_mid9;
	private static readonly Caffeine.Jni.JMethod store_mid10;
	private static readonly Caffeine.Jni.JMethod store_mid11;
	private static readonly Caffeine.Jni.JMethod storeToXML_mid12;
	private static readonly Caffeine.Jni.JMethod storeToXML_mid13;
	private static readonly Caffeine.Jni.JMethod stringPropertyNames_mid14;
	static Properties() {
		clazz = Caffeine.Jni.JClass.ForName("java/util/Properties");
		ctor0 = clazz.GetConstructor("()V");
		// "(Ljava/util/Properties;)V" is the Java constructor that takes a defaults table, which
		// getProperty consults when a key is missing.
		ctor1 = clazz.GetConstructor("(Ljava/util/Properties;)V");
		setProperty_mid0 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
		getProperty_mid1 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/String;");
		getProperty_mid2 = clazz.GetMethod("getProperty", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		load_mid3 = clazz.GetMethod("load", "(Ljava/io/Reader;)V");
		load_mid4 = clazz.GetMethod("load", "(Ljava/io/InputStream;)V");
		list_mid5 = clazz.GetMethod("list", "(Ljava/io/PrintStream;)V");
		list_mid6 = clazz.GetMethod("list", "(Ljava/io/PrintWriter;)V");
		loadFromXML_mid7 = clazz.GetMethod("loadFromXML", "(Ljava/io/InputStream;)V");
		propertyNames_mid8 = clazz.GetMethod("propertyNames", "()Ljava/util/Enumeration;");
		save_mid9 = clazz.GetMethod("save", "(Ljava/io/OutputStream;Ljava/lang/String;)V");
		store_mid10 = clazz.GetMethod("store", "(Ljava/io/Writer;Ljava/lang/String;)V");
		store_mid11 = clazz.GetMethod("store", "(Ljava/io/OutputStream;Ljava/lang/String;)V");
		storeToXML_mid12 = clazz.GetMethod("storeToXML", "(Ljava/io/OutputStream;Ljava/lang/String;)V");
		storeToXML_mid13 = clazz.GetMethod("storeToXML", "(Ljava/io/OutputStream;Ljava/lang/String;Ljava/lang/String;)V");
		stringPropertyNames_mid14 = clazz.GetMethod("stringPropertyNames", "()Ljava/util/Set;");
	}

	public Properties()
		: base(ctor0) {
	}

	public Properties(java.util.Properties arg0)
		: base(ctor1, arg0) {
	}
	
	protected Properties(Caffeine.Jni.JConstructor ctr, params object[] args)
		: base(ctr, args) {
	}

	public Properties(Caffeine.Jni.JObject other) : base(other) {}
        
	/// <summary>
	/// Gets the `JClass` object wrapping the Java class java.util.Properties.
	/// </summary>
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }

	/// <summary>
	/// The Java method returns the previous value for the key as an Object, and it is wrapped here
	/// without conversion to String.
	/// </summary>
	public virtual java.lang.Object setProperty(java.lang.String arg0, java.lang.String arg1) {
		java.lang.Object c = new java.lang.Object(setProperty_mid0.CallObject(this, arg0, arg1));
		return c;
	}

	public virtual java.lang.String getProperty(java.lang.String arg0) {
		java.lang.String c = new java.lang.String(getProperty_mid1.CallObject(this, arg0));
		return c;
	}

	/// <summary>
	/// In this two-argument form, Java returns the second String when the key is found neither in
	/// this table nor in its defaults.
	/// </summary>
	public virtual java.lang.String getProperty(java.lang.String arg0, java.lang.String arg1) {
		java.lang.String c = new java.lang.String(getProperty_mid2.CallObject(this, arg0, arg1));
		return c;
	}

	/// <summary>
	/// The Reader overload reads characters; the InputStream overload below reads bytes, which Java
	/// decodes as ISO 8859-1.
	/// </summary>
	public virtual void load(java.io.Reader arg0) {
		load_mid3.CallVoid(this, arg0);
	}

	public virtual void load(java.io.InputStream arg0) {
		load_mid4.CallVoid(this, arg0);
	}

	public virtual void list(java.io.PrintStream arg0) {
		list_mid5.CallVoid(this, arg0);
	}

	public virtual void list(java.io.PrintWriter arg0) {
		list_mid6.CallVoid(this, arg0);
	}

	/// <summary>
	/// Reads entries from an XML stream; the Java method expects the properties XML format that
	/// storeToXML writes.
	/// </summary>
	public virtual void loadFromXML(java.io.InputStream arg0) {
		loadFromXML_mid7.CallVoid(this, arg0);
	}

	public virtual java.util.Enumeration propertyNames() {
		java.util.Enumeration c = new java.util.EnumerationJNIImpl(propertyNames_mid8.CallObject(this));
		return c;
	}

	/// <summary>
	/// save has the same descriptor shape as store(OutputStream, String) but its own handle, so the
	/// two are resolved and called separately.
	/// </summary>
	public virtual void save(java.io.OutputStream arg0, java.lang.String arg1) {
		save_mid9.CallVoid(this, arg0, arg1);
	}

	public virtual void store(java.io.Writer arg0, java.lang.String arg1) {
		store_mid10.CallVoid(this, arg0, arg1);
	}

	public virtual void store(java.io.OutputStream arg0, java.lang.String arg1) {
		store_mid11.CallVoid(this, arg0, arg1);
	}

	public virtual void storeToXML(java.io.OutputStream arg0, java.lang.String arg1) {
		storeToXML_mid12.CallVoid(this, arg0, arg1);
	}

	/// <summary>
	/// In Java the third String names the character encoding; the two-argument overload writes
	/// UTF-8.
	/// </summary>
	public virtual void storeToXML(java.io.OutputStream arg0, java.lang.String arg1, java.lang.String arg2) {
		storeToXML_mid13.CallVoid(this, arg0, arg1, arg2);
	}

	/// <summary>
	/// Returns a Set of key names through SetJNIImpl. In Java only entries whose keys and values
	/// are both Strings appear, including those from the defaults.
	/// </summary>
	public virtual java.util.Set stringPropertyNames() {
		java.util.Set c = new java.util.SetJNIImpl(stringPropertyNames_mid14.CallObject(this));
		return c;
	}
}
}
