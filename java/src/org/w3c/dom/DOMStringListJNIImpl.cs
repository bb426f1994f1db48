/*
 * Wraps an existing Java DOM string list. Length, membership tests and indexed lookup are
 * forwarded to Java method IDs resolved once in the static constructor. Instances can only be made
 * around an existing JObject reference.
 */
using System;
using Caffeine.Jni;


namespace org.w3c.dom {
public sealed class DOMStringListJNIImpl : java.lang.Object, DOMStringList {
    private static readonly JClass clazz;

    static DOMStringListJNIImpl() {
        clazz = JClass.ForName("org/w3c/dom/DOMStringList");
        getLength_mid0 = clazz.GetMethod("getLength", "()I");
        contains_mid1 = clazz.GetMethod("contains", "(Ljava/lang/String;)Z");
        item_mid2 = clazz.GetMethod("item", "(I)Ljava/lang/String;");
    }

    public DOMStringListJNIImpl(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod getLength_mid0;
    public int getLength()
    {
        int __ret = getLength_mid0.CallInt(this);
        return __ret;
    }

    private static readonly JMethod contains_mid1;
    public bool contains(java.lang.String arg0)
    {
        bool __ret = contains_mid1.CallBoolean(this, arg0);
        return __ret;
    }

    private static readonly JMethod item_mid2;
    public java.lang.String item(int arg0)
    {
        // The index is passed straight to Java with no range check against getLength. Out-of-range
        // handling is left to the Java implementation.
        java.lang.String __ret = new java.lang.String(item_mid2.CallObject(this, arg0));
        return __ret;
    }

}

}
