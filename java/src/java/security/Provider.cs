/*
 * Wraps java/security/Provider for C#: each method forwards to the Java method of the same name
 * through a handle resolved once in the static constructor, invokes it on this object, and wraps
 * any returned reference in a C# type. Primitive results, such as the double from getVersion, come
 * back directly from the typed Call methods. Because Provider sits below Properties and Hashtable,
 * most of its members override their wrappers, so calls made through a Hashtable or Properties
 * reference reach the handles resolved against java/security/Provider. Being abstract, it is only
 * instantiated through a subclass, which passes either a constructor handle or an existing JObject
 * up the chain.
 */
using java.lang;
using java.io;
using java.security;
using javax.security.auth;
using javax.security.auth.callback;
namespace java.security {
public abstract partial class Provider : java.util.Properties {
	/// <summary>
	/// Handle to the Java class. Every method handle below is looked up on it, so each call targets
	/// Provider's own declaration of that method.
	/// </summary>
	private static readonly Caffeine.Jni.JClass clazz;
	private static readonly Caffeine.Jni.JMethod getName_mid0;
	private static readonly Caffeine.Jni.JMethod getVersion_mid1;
	private static readonly Caffeine.Jni.JMethod getService_mid2;
	private static readonly Caffeine.Jni.JMethod getServices_mid3;
	private static readonly Caffeine.Jni.JMethod getInfo_mid4;
	private static readonly Caffeine.Jni.JMethod remove_mid5;
	private static readonly Caffeine.Jni.JMethod get_mid6;
	private static readonly Caffeine.Jni.JMethod put_mid7;
	private static readonly Caffeine.Jni.JMethod getProperty_mid8;
	private static readonly Caffeine.Jni.JMethod toString_mid9;
	private static readonly Caffeine.Jni.JMethod values_mid10;
	private static readonly Caffeine.Jni.JMethod clear_mid11;
	private static readonly Caffeine.Jni.JMethod entrySet_mid12;
	private static readonly Caffeine.Jni.JMethod putAll_mid13;
	private static readonly Caffeine.Jni.JMethod load_mid14;
	private static readonly Caffeine.Jni.JMethod elements_mid15;
	private static readonly Caffeine.Jni.JMethod keySet_mid16;
	private static readonly Caffeine.Jni.JMethod keys_mid17;
	/// <summary>
	/// Descriptors are JVM signatures:
	/// "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/Provider$Service;" takes two Strings
	/// and returns the nested Service type, which matches the C# parameters of getService.
	/// </summary>
	static Provider() {
		clazz = Caffeine.Jni.JClass.ForName("java/security/Provider");
		getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
		getVersion_mid1 = clazz.GetMethod("getVersion", "()D");
		getService_mid2 = clazz.GetMethod("getService", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/Provider$Service;");
		getServices_mid3 = clazz.GetMethod("getServices", "()Ljava/util/Set;");
		getInfo_mid4 = clazz.GetMethod("getInfo", "()Ljava/lang/String;");
		remove_mid5 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
		get_mid6 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
		put_mid7 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
		getProperty_mid8 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/String;");
		toString_mid9 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		values_mid10 = clazz.GetMethod("values", "()Ljava/util/Collection;");
		clear_mid11 = clazz.GetMethod("clear", "()V");
		entrySet_mid12 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
		putAll_mid13 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
		load_mid14 = clazz.GetMethod("load", "(Ljava/io/InputStream;)V");
		elements_mid15 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
		keySet_mid16 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
		keys_mid17 = clazz.GetMethod("keys", "()Ljava/util/Enumeration;");
	}

	protected Provider(Caffeine.Jni.JConstructor ctr, params object[] args)
		: base(ctr, args) {
	}

	public Provider(Caffeine.Jni.JObject other) : base(other) {}
        
	/// <summary>
	/// Gets the `JClass` object wrapping the Java class java.security.Provider.
	/// </summary>
	public new static Caffeine.Jni.JClass JClass { get { return clazz; } }

	public virtual java.lang.String getName() {
		java.lang.String c = new java.lang.String(getName_mid0.CallObject(this));
		return c;
	}

	/// <summary>
	/// The "()D" descriptor makes this a CallDouble, so the version arrives as a C# double with no
	/// wrapping.
	/// </summary>
	public virtual double getVersion() {
		double c = getVersion_mid1.CallDouble(this);
		return c;
	}

	/// <summary>
	/// The arguments are passed in order as the type and algorithm Strings, and the returned
	/// reference is wrapped as the nested Service class.
	/// </summary>
	public virtual java.security.Provider.Service getService(java.lang.String arg0, java.lang.String arg1) {
		java.security.Provider.Service c = new java.security.Provider.Service(getService_mid2.CallObject(this, arg0, arg1));
		return c;
	}

	/// <summary>
	/// The raw set reference is wrapped in SetJNIImpl, a concrete wrapper returned under the Set
	/// type.
	/// </summary>
	public virtual java.util.Set getServices() {
		java.util.Set c = new java.util.SetJNIImpl(getServices_mid3.CallObject(this));
		return c;
	}

	public virtual java.lang.String getInfo() {
		java.lang.String c = new java.lang.String(getInfo_mid4.CallObject(this));
		return c;
	}

	/// <summary>
	/// Overrides Hashtable.remove, so removal on a Provider goes through the handle looked up on
	/// java/security/Provider.
	/// </summary>
	public override java.lang.Object remove(java.lang.Object arg0) {
		java.lang.Object c = new java.lang.Object(remove_mid5.CallObject(this, arg0));
		return c;
	}

	public override java.lang.Object get(java.lang.Object arg0) {
		java.lang.Object c = new java.lang.Object(get_mid6.CallObject(this, arg0));
		return c;
	}

	public override java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1) {
		java.lang.Object c = new java.lang.Object(put_mid7.CallObject(this, arg0, arg1));
		return c;
	}

	/// <summary>
	/// Overrides the one-argument Properties.getProperty. The two-argument overload is not
	/// overridden and still uses the Properties handle.
	/// </summary>
	public override java.lang.String getProperty(java.lang.String arg0) {
		java.lang.String c = new java.lang.String(getProperty_mid8.CallObject(this, arg0));
		return c;
	}

	public override java.lang.String toString() {
		java.lang.String c = new java.lang.String(toString_mid9.CallObject(this));
		return c;
	}

	public override java.util.Collection values() {
		java.util.Collection c = new java.util.CollectionJNIImpl(values_mid10.CallObject(this));
		return c;
	}

	public override void clear() {
		clear_mid11.CallVoid(this);
	}

	public override java.util.Set entrySet() {
		java.util.Set c = new java.util.SetJNIImpl(entrySet_mid12.CallObject(this));
		return c;
	}

	public override void putAll(java.util.Map arg0) {
		putAll_mid13.CallVoid(this, arg0);
	}

	/// <summary>
	/// Overrides only the InputStream overload of Properties.load; load with a Reader still runs
	/// through the Properties handle.
	/// </summary>
	public override void load(java.io.InputStream arg0) {
		load_mid14.CallVoid(this, arg0);
	}

	/// <summary>
	/// elements and keys both return an enumeration wrapped in EnumerationJNIImpl; elements
	/// enumerates the values and keys enumerates the keys.
	/// </summary>
	public override java.util.Enumeration elements() {
		java.util.Enumeration c = new java.util.EnumerationJNIImpl(elements_mid15.CallObject(this));
		return c;
	}

	public override java.util.Set keySet() {
		java.util.Set c = new java.util.SetJNIImpl(keySet_mid16.CallObject(this));
		return c;
	}

	public override java.util.Enumeration keys() {
		java.util.Enumeration c = new java.util.EnumerationJNIImpl(keys_mid17.CallObject(this));
		return c;
	}
}
}
