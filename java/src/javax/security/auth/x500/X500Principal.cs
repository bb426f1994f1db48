/*
 * Wraps a Java X.500 principal that can be built from a stream, an encoded byte array, a name
 * string, or a name string plus a keyword map. Each C# constructor forwards to the Java
 * constructor with the matching descriptor. Name formatting, encoding, equality, string form and
 * hashing all run on the Java object. They use method IDs resolved once in the static constructor.
 */
using System;
using Caffeine.Jni;


namespace javax.security.auth.x500 {
public sealed class X500Principal : java.lang.Object, java.security.Principal, java.io.Serializable {
    private static readonly JClass clazz;

    static X500Principal() {
        clazz = JClass.ForName("javax/security/auth/x500/X500Principal");
        ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
        ctor1 = clazz.GetConstructor("([B)V");
        ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Map;)V");
        ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
        // The three getName overloads share one name, so only their descriptors tell them apart: a
        // format string, a format string plus map, or no arguments. Each C# overload is bound to
        // exactly one of these.
        getName_mid0 = clazz.GetMethod("getName", "(Ljava/lang/String;)Ljava/lang/String;");
        getName_mid1 = clazz.GetMethod("getName", "(Ljava/lang/String;Ljava/util/Map;)Ljava/lang/String;");
        getName_mid2 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        getEncoded_mid3 = clazz.GetMethod("getEncoded", "()[B");
        equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
    }

    private static readonly JConstructor ctor0;
    public X500Principal(java.io.InputStream arg0)
        : base(ctor0, arg0)
    {
    }

    private static readonly JConstructor ctor1;
    public X500Principal(byte[] arg0)
        : base(ctor1, arg0)
    {
    }

    private static readonly JConstructor ctor2;
    /// <summary>
    /// Both this constructor and ctor3 take a name string. Passing a map as well selects the
    /// (String, Map) descriptor instead of the single-string one.
    /// </summary>
    public X500Principal(java.lang.String arg0, java.util.Map arg1)
        : base(ctor2, arg0, arg1)
    {
    }

    private static readonly JConstructor ctor3;
    public X500Principal(java.lang.String arg0)
        : base(ctor3, arg0)
    {
    }

    protected X500Principal(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public X500Principal(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod getName_mid0;
    public java.lang.String getName(java.lang.String arg0)
    {
        java.lang.String __ret = new java.lang.String(getName_mid0.CallObject(this, arg0));
        return __ret;
    }

    private static readonly JMethod getName_mid1;
    public java.lang.String getName(java.lang.String arg0, java.util.Map arg1)
    {
        java.lang.String __ret = new java.lang.String(getName_mid1.CallObject(this, arg0, arg1));
        return __ret;
    }

    private static readonly JMethod getName_mid2;
    public java.lang.String getName()
    {
        java.lang.String __ret = new java.lang.String(getName_mid2.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getEncoded_mid3;
    public byte[] getEncoded()
    {
        // The returned Java byte array is wrapped and its Elements are cast through object. The
        // cast is only checked at run time and fails unless Elements is a byte[].
        byte[] __ret = (byte[])(object)new JByteArray(getEncoded_mid3.CallObject(this)).Elements;
        return __ret;
    }

    private static readonly JMethod equals_mid4;
    /// <summary>
    /// equals, toString and hashCode override the base wrapper. Equality, hashing and the string
    /// form seen from C# are therefore exactly what the Java object returns.
    /// </summary>
    public override bool equals(java.lang.Object arg0)
    {
        bool __ret = equals_mid4.CallBoolean(this, arg0);
        return __ret;
    }

    private static readonly JMethod toString_mid5;
    public override java.lang.String toString()
    {
        java.lang.String __ret = new java.lang.String(toString_mid5.CallObject(this));
        return __ret;
    }

    private static readonly JMethod hashCode_mid6;
    public override int hashCode()
    {
        int __ret = hashCode_mid6.CallInt(this);
        return __ret;
    }

}

}
