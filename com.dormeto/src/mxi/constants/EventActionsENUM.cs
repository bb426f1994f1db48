/*
 * Proxies a Java enum whose constants carry an integer code and a text. Lookups by code, by name,
 * or of all constants run as static JNI calls. Each returned Java reference is wrapped in a new C#
 * object.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.mxi.constants {
  public sealed class EventActionsENUM : java.lang.Enum {
    /// <summary>
    /// Resolved before the method handles, which are read from it while the type initializes.
    /// </summary>
    static readonly JClass clazz = JClass.ForName ("com/dormeto/mxi/constants/EventActionsENUM");
    static readonly JMethod get_mid0 = clazz.GetStaticMethod ("get", "(I)Lcom/dormeto/mxi/constants/EventActionsENUM;");
    static readonly JMethod values_mid1 = clazz.GetStaticMethod ("values", "()[Lcom/dormeto/mxi/constants/EventActionsENUM;");
    static readonly JMethod valueOf_mid2 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/EventActionsENUM;");
    static readonly JMethod getCode_mid3 = clazz.GetMethod ("getCode", "()I");
    static readonly JMethod getText_mid4 = clazz.GetMethod ("getText", "()Ljava/lang/String;");
    protected EventActionsENUM (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public EventActionsENUM (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// The result is wrapped exactly as returned, so what happens for a code with no matching
    /// constant is decided on the Java side.
    /// </summary>
    public static global::com.dormeto.mxi.constants.EventActionsENUM get (int arg0)
    {
      return new com.dormeto.mxi.constants.EventActionsENUM (get_mid0.CallObject (null, new object[] { arg0 }));
    }
    public static global::com.dormeto.mxi.constants.EventActionsENUM[] values ()
    {
      var _rcd = new JObjectArray (values_mid1.CallObject (null));
      return (global::com.dormeto.mxi.constants.EventActionsENUM[]) _rcd.Elements;
    }
    public static global::com.dormeto.mxi.constants.EventActionsENUM valueOf (java.lang.String arg0)
    {
      return new com.dormeto.mxi.constants.EventActionsENUM (valueOf_mid2.CallObject (null, new object[] { arg0 }));
    }
    public int getCode ()
    {
      var _rc = getCode_mid3.CallInt (this);
      return _rc;
    }
    /// <summary>
    /// Builds a new C# String proxy around the returned Java string on every call.
    /// </summary>
    public java.lang.String getText ()
    {
      return new java.lang.String (getText_mid4.CallObject (this));
    }
  } // EventActionsENUM
} //namespace
