/*
 * Wraps any Java object implementing java.sql.Struct, forwarding its attribute and type-name
 * queries through method handles resolved once on the interface.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.sql {
  public sealed class StructJNIImpl : global::java.lang.Object, Struct {
    private static readonly JClass clazz = JClass.ForName("java/sql/Struct");
    private static readonly JMethod getAttributes_mid0 = clazz.GetMethod("getAttributes", "()[Ljava/lang/Object;");
    /// <summary>
    /// This overload also takes a type map. Both overloads return [Ljava/lang/Object;, an array of
    /// object references.
    /// </summary>
    private static readonly JMethod getAttributes_mid1 = clazz.GetMethod("getAttributes", "(Ljava/util/Map;)[Ljava/lang/Object;");
    private static readonly JMethod getSQLTypeName_mid2 = clazz.GetMethod("getSQLTypeName", "()Ljava/lang/String;");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    public StructJNIImpl(JObject other) : base(other) {
    }
    public global::java.lang.Object[] getAttributes() {
      // The returned Java array is wrapped in a JObjectArray, and its Elements are cast, through
      // object, to the C# Object[] the interface expects.
      return (global::java.lang.Object[])(object)new JObjectArray(getAttributes_mid0.CallObject(this)).Elements;
    }

    public global::java.lang.Object[] getAttributes(global::java.util.Map arg0) {
      return (global::java.lang.Object[])(object)new JObjectArray(getAttributes_mid1.CallObject(this, arg0)).Elements;
    }

    public global::java.lang.String getSQLTypeName() {
      return new global::java.lang.String(getSQLTypeName_mid2.CallObject(this));
    }
  }
}
