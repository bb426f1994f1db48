namespace java.util.jar {
public partial class Attributes : java.lang.Object, Map, java.lang.Cloneable
/*MethodBuilder.GetOverrideByArguments match0*/
{
/// <summary>
/// Hides the Object class handle; the nested Name class keeps its own, separate handle.
/// </summary>
private static readonly Caffeine.Jni.JClass clazz;


	// Begin Class Header CreateConstructors
	static Attributes() {
		clazz = Caffeine.Jni.JClass.ForName("java/util/jar/Attributes");
		// There are three constructors: copy, initial-capacity (int) and empty. Overloads are
		// chosen by descriptor, not by name.
		ctor0 = clazz.GetConstructor("(Ljava/util/jar/Attributes;)V");
		ctor1 = clazz.GetConstructor("(I)V");
		ctor2 = clazz.GetConstructor("()V");
		remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
		get_mid1 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
		put_mid2 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
		values_mid3 = clazz.GetMethod("values", "()Ljava/util/Collection;");
		clone_mid4 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
		clear_mid5 = clazz.GetMethod("clear", "()V");
		// getValue is overloaded, so each overload needs its own handle and descriptor: mid6 takes
		// a Name and mid7 takes a String.
		getValue_mid6 = clazz.GetMethod("getValue", "(Ljava/util/jar/Attributes$Name;)Ljava/lang/String;");
		getValue_mid7 = clazz.GetMethod("getValue", "(Ljava/lang/String;)Ljava/lang/String;");
		isEmpty_mid8 = clazz.GetMethod("isEmpty", "()Z");
		size_mid9 = clazz.GetMethod("size", "()I");
		entrySet_mid10 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
		putAll_mid11 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
		keySet_mid12 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
		containsKey_mid13 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
		containsValue_mid14 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
		putValue_mid15 = clazz.GetMethod("putValue", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		equals_mid16 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		hashCode_mid17 = clazz.GetMethod("hashCode", "()I");
	}
	private static readonly Caffeine.Jni.JConstructor ctor0, ctor1, ctor2;
	private static readonly Caffeine.Jni.JMethod remove_mid0;
	private static readonly Caffeine.Jni.JMethod get_mid1;
	private static readonly Caffeine.Jni.JMethod put_mid2;
	private static readonly Caffeine.Jni.JMethod values_mid3;
	private static readonly Caffeine.Jni.JMethod clone_mid4;
	private static readonly Caffeine.Jni.JMethod clear_mid5;
	private static readonly Caffeine.Jni.JMethod getValue_mid6;
	private static readonly Caffeine.Jni.JMethod getValue_mid7;
	private static readonly Caffeine.Jni.JMethod isEmpty_mid8;
	private static readonly Caffeine.Jni.JMethod size_mid9;
	private static readonly Caffeine.Jni.JMethod entrySet_mid10;
	private static readonly Caffeine.Jni.JMethod putAll_mid11;
	private static readonly Caffeine.Jni.JMethod keySet_mid12;
	private static readonly Caffeine.Jni.JMethod containsKey_mid13;
	private static readonly Caffeine.Jni.JMethod containsValue_mid14;
	private static readonly Caffeine.Jni.JMethod putValue_mid15;
	private static readonly Caffeine.Jni.JMethod equals_mid16;
	private static readonly Caffeine.Jni.JMethod hashCode_mid17;
	/// <summary>
	/// Copy constructor; the Java side copies the attribute map of arg0.
	/// </summary>
	public Attributes(Attributes arg0) : base(ctor0, new object[]{arg0}) {}
	/// <summary>
	/// arg0 is the initial capacity passed to Java; it is not a size limit.
	/// </summary>
	public Attributes(int arg0) : base(ctor1, new object[]{arg0}) {}
	public Attributes() : base(ctor2, new object[]{}) {}
	// End Class Header CreateConstructors

	protected Attributes(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
	
	/// <summary>
	/// Wraps an existing Java Attributes reference, as JarEntry.getAttributes does.
	/// </summary>
	public Attributes(Caffeine.Jni.JObject other) : base(other) {}
	
	// Begin Class Header CreateProperties
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	// End Class Header CreateProperties

	// Begin Class Header CreateMethods
	// Begin Method Header CreateMethod
// java.lang.Object java/util/jar/Attributes.remove(java.lang.Object)
/*MethodBuilder.Create()*/
		public virtual java.lang.Object remove(java.lang.Object arg0) {
		// The previous value is returned wrapped as a plain Object, even when Java returned null.
		java.lang.Object _rtn = new java.lang.Object(remove_mid0.CallObject(this, new object[]{arg0})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.Object java/util/jar/Attributes.get(java.lang.Object)
/*MethodBuilder.Create()*/
		public virtual java.lang.Object get(java.lang.Object arg0) {
		java.lang.Object _rtn = new java.lang.Object(get_mid1.CallObject(this, new object[]{arg0})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.Object java/util/jar/Attributes.put(java.lang.Object, java.lang.Object)
/*MethodBuilder.Create()*/
		public virtual java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1) {
		// Keys and values go to Java unchanged; Java's Attributes may reject keys or values of
		// types it does not accept.
		java.lang.Object _rtn = new java.lang.Object(put_mid2.CallObject(this, new object[]{arg0, arg1})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.util.Collection java/util/jar/Attributes.values()
/*MethodBuilder.Create()*/
		public virtual Collection values() {
		// The interface return type is backed by a JNI implementation wrapper around the Java
		// collection.
		CollectionJNIImpl _rtn = new CollectionJNIImpl(values_mid3.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.Object java/util/jar/Attributes.clone()
/*MethodBuilder.Create()*/
		public virtual java.lang.Object clone() {
		// Wrapped as a plain Object, so callers must rewrap it with new Attributes(result) to use
		// it as a map.
		java.lang.Object _rtn = new java.lang.Object(clone_mid4.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/jar/Attributes.clear()
/*MethodBuilder.Create()*/
		public virtual void clear() {
		clear_mid5.CallVoid(this, new object[]{});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/jar/Attributes.getValue(java.util.jar.Attributes$Name)
/*MethodBuilder.Create()*/
		public virtual java.lang.String getValue(Attributes.Name arg0) {
		// The lookup uses a Name key, so the Java side matches names by Name.equals.
		java.lang.String _rtn = new java.lang.String(getValue_mid6.CallObject(this, new object[]{arg0})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/jar/Attributes.getValue(java.lang.String)
/*MethodBuilder.Create()*/
		public virtual java.lang.String getValue(java.lang.String arg0) {
		// Overload for a raw string key, which the Java side turns into a Name before looking it
		// up.
		java.lang.String _rtn = new java.lang.String(getValue_mid7.CallObject(this, new object[]{arg0})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// boolean java/util/jar/Attributes.isEmpty()
/*MethodBuilder.Create()*/
		public virtual bool isEmpty() {
		bool _rtn = isEmpty_mid8.CallBoolean(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// int java/util/jar/Attributes.size()
/*MethodBuilder.Create()*/
		public virtual int size() {
		int _rtn = size_mid9.CallInt(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.util.Set java/util/jar/Attributes.entrySet()
/*MethodBuilder.Create()*/
		public virtual Set entrySet() {
		// The returned set wraps the Java set directly rather than a managed copy.
		SetJNIImpl _rtn = new SetJNIImpl(entrySet_mid10.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// void java/util/jar/Attributes.putAll(java.util.Map)
/*MethodBuilder.Create()*/
		public virtual void putAll(Map arg0) {
		putAll_mid11.CallVoid(this, new object[]{arg0});
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.util.Set java/util/jar/Attributes.keySet()
/*MethodBuilder.Create()*/
		public virtual Set keySet() {
		SetJNIImpl _rtn = new SetJNIImpl(keySet_mid12.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// boolean java/util/jar/Attributes.containsKey(java.lang.Object)
/*MethodBuilder.Create()*/
		public virtual bool containsKey(java.lang.Object arg0) {
		bool _rtn = containsKey_mid13.CallBoolean(this, new object[]{arg0}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// boolean java/util/jar/Attributes.containsValue(java.lang.Object)
/*MethodBuilder.Create()*/
		public virtual bool containsValue(java.lang.Object arg0) {
		bool _rtn = containsValue_mid14.CallBoolean(this, new object[]{arg0}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/jar/Attributes.putValue(java.lang.String, java.lang.String)
/*MethodBuilder.Create()*/
		public virtual java.lang.String putValue(java.lang.String arg0, java.lang.String arg1) {
		// Unlike put, this takes and returns strings; the previous value is wrapped as a String.
		java.lang.String _rtn = new java.lang.String(putValue_mid15.CallObject(this, new object[]{arg0, arg1})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// boolean java/util/jar/Attributes.equals(java.lang.Object)
/*MethodBuilder.Create()*/
		public override bool equals(java.lang.Object arg0) {
		// Equality is decided in Java, not by comparing managed wrappers.
		bool _rtn = equals_mid16.CallBoolean(this, new object[]{arg0}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// int java/util/jar/Attributes.hashCode()
/*MethodBuilder.Create()*/
		public override int hashCode() {
		int _rtn = hashCode_mid17.CallInt(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// End Class Header CreateMethods
}	
}
