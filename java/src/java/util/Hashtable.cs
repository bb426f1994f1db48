/*
 * Wraps java/util/Hashtable as a C# class that derives from the Dictionary wrapper and declares
 * the Map, Cloneable and Serializable interfaces. The static constructor resolves four constructor
 * handles and nineteen method handles once. Each public constructor picks one handle by its
 * parameter list, and each method invokes its handle on this object, wrapping returned references
 * and passing primitives straight back. Properties and, through it, Provider override most of
 * these members, so a call on a Hashtable reference runs the handle of the most derived wrapper.
 */
using java.lang;
using java.io;
using java.security;
using javax.security.auth;
using javax.security.auth.callback;
namespace java.util {
/// <class/>
/// <description>
/// This class provides wrappers for methods in java.util.Hashtable. 
/// </description>
public class Hashtable : java.util.Dictionary, java.util.Map, java.lang.Cloneable, java.io.Serializable {

	/// <summary>
	/// Handle for java/util/Hashtable, exposed through the JClass property; subclasses declare
	/// their own JClass property that hides this one.
	/// </summary>
	private static readonly Caffeine.Jni.JClass clazz;
	private static readonly Caffeine.Jni.JConstructor ctor0;
	private static readonly Caffeine.Jni.JConstructor ctor1;
	private static readonly Caffeine.Jni.JConstructor ctor2;
	private static readonly Caffeine.Jni.JConstructor ctor3;
	private static readonly Caffeine.Jni.JMethod values_mid0;
	private static readonly Caffeine.Jni.JMethod clone_mid1;
	private static readonly Caffeine.Jni.JMethod clear_mid2;
	private static readonly Caffeine.Jni.JMethod contains_mid3;
	private static readonly Caffeine.Jni.JMethod entrySet_mid4;
	private static readonly Caffeine.Jni.JMethod putAll_mid5;
	private static readonly Caffeine.Jni.JMethod keySet_mid6;
	private static readonly Caffeine.Jni.JMethod containsKey_mid7;
	private static readonly Caffeine.Jni.JMethod containsValue_mid8;
	private static readonly Caffeine.Jni.JMethod remove_mid9;
	private static readonly Caffeine.Jni.JMethod get_mid10;
	private static readonly Caffeine.Jni.JMethod put_mid11;
	private static readonly Caffeine.Jni.JMethod equals_mid12;
	private static readonly Caffeine.Jni.JMethod toString_mid13;
	private static readonly Caffeine.Jni.JMethod hashCode_mid14;
	private static readonly Caffeine.Jni.JMethod isEmpty_mid15;
	private static readonly Caffeine.Jni.JMethod size_mid16;
	private static readonly Caffeine.Jni.JMethod elements_mid17;
	private static readonly Caffeine.Jni.JMethod keys_mid18;
	/// <summary>
	/// The constructor descriptors choose among the Java overloads: "(I)V" takes an int capacity,
	/// "(IF)V" an int and a float, "(Ljava/util/Map;)V" a map to copy, and "()V" nothing.
	/// </summary>
	static Hashtable() {
		clazz = Caffeine.Jni.JClass.ForName("java/util/Hashtable");
		ctor0 = clazz.GetConstructor("(Ljava/util/Map;)V");
		ctor1 = clazz.GetConstructor("(I)V");
		ctor2 = clazz.GetConstructor("(IF)V");
		ctor3 = clazz.GetConstructor("()V");
		values_mid0 = clazz.GetMethod("values", "()Ljava/util/Collection;");
		clone_mid1 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
		clear_mid2 = clazz.GetMethod("clear", "()V");
		contains_mid3 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
		entrySet_mid4 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
		putAll_mid5 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
		keySet_mid6 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
		containsKey_mid7 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
		containsValue_mid8 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
		remove_mid9 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
		get_mid10 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
		put_mid11 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
		equals_mid12 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		hashCode_mid14 = clazz.GetMethod("hashCode", "()I");
		isEmpty_mid15 = clazz.GetMethod("isEmpty", "()Z");
		size_mid16 = clazz.GetMethod("size", "()I");
		elements_mid17 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
		keys_mid18 = clazz.GetMethod("keys", "()Ljava/util/Enumeration;");
	}

	public Hashtable(java.util.Map arg0)
		: base(ctor0, arg0) {
	}

	public Hashtable(int arg0)
		: base(ctor1, arg0) {
	}

	/// <summary>
	/// new Hashtable(16, 0.75f) resolves to ctor2, so 16 becomes the initial capacity and 0.75 the
	/// load factor of the Java table.
	/// </summary>
	public Hashtable(int arg0, float arg1)
		: base(ctor2, arg0, arg1) {
	}

	public Hashtable()
		: base(ctor3) {
	}
	
	/// <summary>
	/// Used by Properties and other subclasses to pass a Java constructor handle from their own
	/// class, so the created Java object is of that subclass type.
	/// </summary>
	protected Hashtable(Caffeine.Jni.JConstructor ctr, params object[] args)
		: base(ctr, args) {
	}

	/// <summary>
	/// Wraps a Java object that already exists instead of creating one.
	/// </summary>
	public Hashtable(Caffeine.Jni.JObject other) : base(other) {}
        
	/// <summary>
	/// Gets the `JClass` object wrapping the Java class java.util.Hashtable.
	/// </summary>
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }

	public virtual java.util.Collection values() {
		java.util.Collection c = new java.util.CollectionJNIImpl(values_mid0.CallObject(this));
		return c;
	}

	/// <summary>
	/// The copy comes back typed only as java.lang.Object, not as a Hashtable wrapper.
	/// </summary>
	public virtual java.lang.Object clone() {
		java.lang.Object c = new java.lang.Object(clone_mid1.CallObject(this));
		return c;
	}

	public virtual void clear() {
		clear_mid2.CallVoid(this);
	}

	/// <summary>
	/// contains and containsValue use separate handles. In Java both test for a value, while
	/// containsKey tests keys.
	/// </summary>
	public virtual bool contains(java.lang.Object arg0) {
		bool c = contains_mid3.CallBoolean(this, arg0);
		return c;
	}

	public virtual java.util.Set entrySet() {
		java.util.Set c = new java.util.SetJNIImpl(entrySet_mid4.CallObject(this));
		return c;
	}

	public virtual void putAll(java.util.Map arg0) {
		putAll_mid5.CallVoid(this, arg0);
	}

	public virtual java.util.Set keySet() {
		java.util.Set c = new java.util.SetJNIImpl(keySet_mid6.CallObject(this));
		return c;
	}

	public virtual bool containsKey(java.lang.Object arg0) {
		bool c = containsKey_mid7.CallBoolean(this, arg0);
		return c;
	}

	public virtual bool containsValue(java.lang.Object arg0) {
		bool c = containsValue_mid8.CallBoolean(this, arg0);
		return c;
	}

	/// <summary>
	/// Overrides the remove of the Dictionary wrapper; Provider overrides it again with its own
	/// handle.
	/// </summary>
	public override java.lang.Object remove(java.lang.Object arg0) {
		java.lang.Object c = new java.lang.Object(remove_mid9.CallObject(this, arg0));
		return c;
	}

	public override java.lang.Object get(java.lang.Object arg0) {
		java.lang.Object c = new java.lang.Object(get_mid10.CallObject(this, arg0));
		return c;
	}

	public override java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1) {
		java.lang.Object c = new java.lang.Object(put_mid11.CallObject(this, arg0, arg1));
		return c;
	}

	/// <summary>
	/// equals, toString and hashCode override the base versions, so comparison, text and hashing
	/// all come from the Java object.
	/// </summary>
	public override bool equals(java.lang.Object arg0) {
		bool c = equals_mid12.CallBoolean(this, arg0);
		return c;
	}

	public override java.lang.String toString() {
		java.lang.String c = new java.lang.String(toString_mid13.CallObject(this));
		return c;
	}

	/// <summary>
	/// "()I" maps to CallInt, which gives the Java int hash as a C# int.
	/// </summary>
	public override int hashCode() {
		int c = hashCode_mid14.CallInt(this);
		return c;
	}

	public override bool isEmpty() {
		bool c = isEmpty_mid15.CallBoolean(this);
		return c;
	}

	/// <summary>
	/// Asks the Java side for the entry count on every call; the wrapper keeps no cached count.
	/// </summary>
	public override int size() {
		int c = size_mid16.CallInt(this);
		return c;
	}

	/// <summary>
	/// Values and keys are enumerated through EnumerationJNIImpl over the Java enumeration.
	/// </summary>
	public override java.util.Enumeration elements() {
		java.util.Enumeration c = new java.util.EnumerationJNIImpl(elements_mid17.CallObject(this));
		return c;
	}

	public override java.util.Enumeration keys() {
		java.util.Enumeration c = new java.util.EnumerationJNIImpl(keys_mid18.CallObject(this));
		return c;
	}
}
}
