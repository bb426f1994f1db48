/*
 * Exposes a Java enum to C# through JNI. The static handles below are resolved once when the type
 * initializes. Every method forwards to the matching Java method and wraps any returned reference
 * in a new C# proxy. Instances come only from get, values or valueOf, or by wrapping an existing
 * Java reference; the protected constructor serves subclasses that pass their own constructor
 * handle.
 */
using System;
using Caffeine.Jni;
namespace mxi.bridge.memory.constants {
  public sealed class BatchTypeENUM : java.lang.Enum {
    /// <summary>
    /// Must stay first among the statics, because the method handles below are looked up on it
    /// during type initialization.
    /// </summary>
    static readonly JClass clazz = JClass.ForName ("mxi/bridge/memory/constants/BatchTypeENUM");
    static readonly JMethod get_mid0 = clazz.GetStaticMethod ("get", "(I)Lmxi/bridge/memory/constants/BatchTypeENUM;");
    static readonly JMethod values_mid1 = clazz.GetStaticMethod ("values", "()[Lmxi/bridge/memory/constants/BatchTypeENUM;");
    static readonly JMethod valueOf_mid2 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Lmxi/bridge/memory/constants/BatchTypeENUM;");
    static readonly JMethod getCode_mid3 = clazz.GetMethod ("getCode", "()I");
    static readonly JMethod getMXiCode_mid4 = clazz.GetMethod ("getMXiCode", "()I");
    protected BatchTypeENUM (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public BatchTypeENUM (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// Passes the integer to the Java static get and wraps the result in a new object, so two calls
    /// for the same constant give distinct C# objects.
    /// </summary>
    public static global::mxi.bridge.memory.constants.BatchTypeENUM get (int arg0)
    {
      return new mxi.bridge.memory.constants.BatchTypeENUM (get_mid0.CallObject (null, new object[] { arg0 }));
    }
    public static global::mxi.bridge.memory.constants.BatchTypeENUM[] values ()
    {
      var _rcd = new JObjectArray (values_mid1.CallObject (null));
      return (global::mxi.bridge.memory.constants.BatchTypeENUM[]) _rcd.Elements;
    }
    public static global::mxi.bridge.memory.constants.BatchTypeENUM valueOf (java.lang.String arg0)
    {
      return new mxi.bridge.memory.constants.BatchTypeENUM (valueOf_mid2.CallObject (null, new object[] { arg0 }));
    }
    public int getCode ()
    {
      var _rc = getCode_mid3.CallInt (this);
      return _rc;
    }
    public int getMXiCode ()
    {
      var _rc = getMXiCode_mid4.CallInt (this);
      return _rc;
    }
  } // BatchTypeENUM
} //namespace
