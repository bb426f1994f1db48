/*
 * Lets C# code call getTypeParameters on a wrapped Java object through the GenericDeclaration
 * interface. It resolves the Java interface and that method once, then invokes the method on the
 * wrapped object for each call.
 */
using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.lang.reflect {
public sealed class GenericDeclarationJNIImpl: Object, GenericDeclaration {
    private static readonly JClass clazz;
    private static readonly JMethod getTypeParameters_mid0;

    static GenericDeclarationJNIImpl()
    {
        clazz = JClass.ForName("java/lang/reflect/GenericDeclaration");
        getTypeParameters_mid0 = clazz.GetMethod("getTypeParameters", "()[Ljava/lang/reflect/TypeVariable;");
    }

    public GenericDeclarationJNIImpl(JObject other): base(other)
    {
    }

    /// <summary>
    /// Gets the mapped java `Class` for this class
    /// </summary>
    public new static JClass JClass
    {
        get {
            return clazz;
        }
    }

    public TypeVariable[] getTypeParameters()
    {
        var __self = getTypeParameters_mid0;
        // The returned Java array is wrapped in JObjectArray. The cast through object throws
        // InvalidCastException if Elements is not a TypeVariableJNIImpl array.
        var _arr = new JObjectArray(__self.CallObject(this));
        return (TypeVariableJNIImpl[])(object)_arr.Elements;
    }
}
}
