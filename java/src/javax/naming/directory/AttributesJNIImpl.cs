/*
 * Wraps a Java object that implements the javax.naming.directory.Attributes interface so C# code
 * can call it. The method IDs are resolved once on the interface itself, so each call dispatches
 * to whatever Java class the wrapped object really is. Every object-returning call puts the
 * returned reference in a fresh C# wrapper: AttributeJNIImpl for attributes,
 * NamingEnumerationJNIImpl for enumerations, and plain java.lang.Object for clone.
 */
using Caffeine.Jni;

namespace javax.naming.directory;

public sealed class AttributesJNIImpl : java.lang.Object, global::javax.naming.directory.Attributes
{
    /// <summary>
    /// Resolves the interface, not a concrete class, because JNI method IDs taken from an interface
    /// work on any object that implements it.
    /// </summary>
    private static readonly JClass clazz = JClass.ForName("javax/naming/directory/Attributes");
    private static readonly JMethod remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/String;)Ljavax/naming/directory/Attribute;");
    private static readonly JMethod get_mid1 = clazz.GetMethod("get", "(Ljava/lang/String;)Ljavax/naming/directory/Attribute;");
    /// <summary>
    /// The two put overloads differ only in descriptor. This one takes a String ID and an Object
    /// value, and the next takes a whole Attribute; both return an Attribute.
    /// </summary>
    private static readonly JMethod put_mid2 = clazz.GetMethod("put", "(Ljava/lang/String;Ljava/lang/Object;)Ljavax/naming/directory/Attribute;");
    private static readonly JMethod put_mid3 = clazz.GetMethod("put", "(Ljavax/naming/directory/Attribute;)Ljavax/naming/directory/Attribute;");
    private static readonly JMethod clone_mid4 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
    private static readonly JMethod size_mid5 = clazz.GetMethod("size", "()I");
    private static readonly JMethod getAll_mid6 = clazz.GetMethod("getAll", "()Ljavax/naming/NamingEnumeration;");
    private static readonly JMethod getIDs_mid7 = clazz.GetMethod("getIDs", "()Ljavax/naming/NamingEnumeration;");
    private static readonly JMethod isCaseIgnored_mid8 = clazz.GetMethod("isCaseIgnored", "()Z");

    /// <summary>
    /// This is the only constructor. It wraps an existing Java reference rather than running a Java
    /// constructor.
    /// </summary>
    public AttributesJNIImpl(JObject other) : base(other)
    {}

    public static JClass JClass => clazz;

    public global::javax.naming.directory.Attribute remove(global::java.lang.String arg0)
    {
        global::javax.naming.directory.Attribute __result = new global::javax.naming.directory.AttributeJNIImpl(remove_mid0.CallObject(this, arg0));
        return __result;
    }

    public global::javax.naming.directory.Attribute get(global::java.lang.String arg0)
    {
        global::javax.naming.directory.Attribute __result = new global::javax.naming.directory.AttributeJNIImpl(get_mid1.CallObject(this, arg0));
        return __result;
    }

    public global::javax.naming.directory.Attribute put(global::java.lang.String arg0, global::java.lang.Object arg1)
    {
        global::javax.naming.directory.Attribute __result = new global::javax.naming.directory.AttributeJNIImpl(put_mid2.CallObject(this, arg0, arg1));
        return __result;
    }

    public global::javax.naming.directory.Attribute put(global::javax.naming.directory.Attribute arg0)
    {
        global::javax.naming.directory.Attribute __result = new global::javax.naming.directory.AttributeJNIImpl(put_mid3.CallObject(this, arg0));
        return __result;
    }

    public global::java.lang.Object clone()
    {
        // The result is typed as java.lang.Object to match the descriptor's return type, so
        // Attributes methods are not available on the value as returned.
        global::java.lang.Object __result = new global::java.lang.Object(clone_mid4.CallObject(this));
        return __result;
    }

    public int size()
    {
        // The descriptor returns I, so the Java int comes back directly through CallInt with no
        // wrapper object.
        int __result = size_mid5.CallInt(this);
        return __result;
    }

    public global::javax.naming.NamingEnumeration getAll()
    {
        global::javax.naming.NamingEnumeration __result = new global::javax.naming.NamingEnumerationJNIImpl(getAll_mid6.CallObject(this));
        return __result;
    }

    public global::javax.naming.NamingEnumeration getIDs()
    {
        global::javax.naming.NamingEnumeration __result = new global::javax.naming.NamingEnumerationJNIImpl(getIDs_mid7.CallObject(this));
        return __result;
    }

    public bool isCaseIgnored()
    {
        bool __result = isCaseIgnored_mid8.CallBoolean(this);
        return __result;
    }
}
