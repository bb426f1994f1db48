/*
 * Wraps a Java java.text.AttributeEntry as a java.util.Map_Entry, so it can be read and updated as
 * a key-value pair from C#. Each entry method, plus equals, toString and hashCode, is forwarded to
 * the Java object through handles resolved once at type load.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.text {
  internal class AttributeEntry : global::java.lang.Object, global::java.util.Map_Entry {
    private static readonly JClass clazz = JClass.ForName("java/text/AttributeEntry");
    private static readonly JMethod getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/lang/Object;");
    private static readonly JMethod getKey_mid1 = clazz.GetMethod("getKey", "()Ljava/lang/Object;");
    private static readonly JMethod setValue_mid2 = clazz.GetMethod("setValue", "(Ljava/lang/Object;)Ljava/lang/Object;");
    private static readonly JMethod equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
    private static readonly JMethod toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    private static readonly JMethod hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    protected AttributeEntry(JConstructor ctr, params object[] args) : base(ctr, args) {
    }
    
    public AttributeEntry(JObject other) : base(other) {
    }
    /// <summary>
    /// The getters are virtual, so a subclass may override them. getKey and getValue wrap any
    /// returned reference as a plain java.lang.Object wrapper.
    /// </summary>
    public virtual global::java.lang.Object getValue() {
      return new global::java.lang.Object(getValue_mid0.CallObject(this));
    }

    public virtual global::java.lang.Object getKey() {
      return new global::java.lang.Object(getKey_mid1.CallObject(this));
    }

    /// <summary>
    /// The new value is passed to the Java setValue, and its result is wrapped as a
    /// java.lang.Object. No entry state is kept on the C# side.
    /// </summary>
    public virtual global::java.lang.Object setValue(global::java.lang.Object arg0) {
      return new global::java.lang.Object(setValue_mid2.CallObject(this, arg0));
    }

    public override bool equals(global::java.lang.Object arg0) {
      return equals_mid3.CallBoolean(this, arg0);
    }

    public override global::java.lang.String toString() {
      return new global::java.lang.String(toString_mid4.CallObject(this));
    }

    public override int hashCode() {
      return hashCode_mid5.CallInt(this);
    }
  }
}
