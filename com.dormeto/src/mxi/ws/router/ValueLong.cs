/*
 * Wraps a Java value object holding a long, created from a C# long through the (J)V constructor.
 * Reads, equality, hashing and the string form are all delegated to the Java object over JNI.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.mxi.ws.router {
  public class ValueLong : ValueSimpleTypeBase {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/mxi/ws/router/ValueLong");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("(J)V");
    static readonly JMethod getValue_mid0 = clazz.GetMethod ("getValue", "()J");
    static readonly JMethod equals_mid1 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
    static readonly JMethod hashCode_mid2 = clazz.GetMethod ("hashCode", "()I");
    static readonly JMethod getValueString_mid3 = clazz.GetMethod ("getValueString", "()Ljava/lang/String;");
    public ValueLong (long arg0) : base (ctor0, new object[] { arg0 }) {}
    protected ValueLong (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public ValueLong (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    public virtual long getValue ()
    {
      var _rc = getValue_mid0.CallLong (this);
      return _rc;
    }
    /// <summary>
    /// Equality and hashCode are both answered by Java, so they stay consistent with each other
    /// only as long as both remain delegated. The argument is passed through as a Java object.
    /// </summary>
    public override bool equals (java.lang.Object arg0)
    {
      var _rc = equals_mid1.CallBoolean (this, new object[] { arg0 });
      return _rc;
    }
    public override int hashCode ()
    {
      var _rc = hashCode_mid2.CallInt (this);
      return _rc;
    }
    public override java.lang.String getValueString ()
    {
      return new java.lang.String (getValueString_mid3.CallObject (this));
    }
  } // ValueLong
} //namespace
