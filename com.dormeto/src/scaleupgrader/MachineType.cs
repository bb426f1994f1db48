/*
 * Proxies a Java enum in a comms subpackage and keeps C# fields for its seven constants. Each
 * constant is fetched by name through valueOf when the type initializes. valueOfNoThrow offers a
 * second lookup by name, and Java decides how it handles unknown names.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.scaleupgrader {
  public sealed class MachineType : java.lang.Enum {
    /// <summary>
    /// The Java package path includes comms while the C# namespace does not; the lookup must use
    /// the Java path.
    /// </summary>
    static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/comms/MachineType");
    static readonly JMethod values_mid0 = clazz.GetStaticMethod ("values", "()[Lcom/dormeto/scaleupgrader/comms/MachineType;");
    static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Lcom/dormeto/scaleupgrader/comms/MachineType;");
    static readonly JMethod valueOfNoThrow_mid2 = clazz.GetStaticMethod ("valueOfNoThrow", "(Ljava/lang/String;)Lcom/dormeto/scaleupgrader/comms/MachineType;");
    /// <summary>
    /// These fields call valueOf, which uses valueOf_mid1, so they must stay below the handle
    /// declarations. Static initializers run in textual order, and moving them up would call
    /// valueOf before its handle is set.
    /// </summary>
    public static readonly global::com.dormeto.scaleupgrader.MachineType Unknown = valueOf ("Unknown");
    public static readonly global::com.dormeto.scaleupgrader.MachineType XM = valueOf ("XM");
    public static readonly global::com.dormeto.scaleupgrader.MachineType XT = valueOf ("XT");
    public static readonly global::com.dormeto.scaleupgrader.MachineType XS = valueOf ("XS");
    public static readonly global::com.dormeto.scaleupgrader.MachineType M2 = valueOf ("M2");
    public static readonly global::com.dormeto.scaleupgrader.MachineType M = valueOf ("M");
    public static readonly global::com.dormeto.scaleupgrader.MachineType IM = valueOf ("IM");
    protected MachineType (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public MachineType (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    public static global::com.dormeto.scaleupgrader.MachineType[] values ()
    {
      var _rcd = new JObjectArray (values_mid0.CallObject (null));
      return (global::com.dormeto.scaleupgrader.MachineType[]) _rcd.Elements;
    }
    public static global::com.dormeto.scaleupgrader.MachineType valueOf (java.lang.String arg0)
    {
      return new com.dormeto.scaleupgrader.MachineType (valueOf_mid1.CallObject (null, new object[] { arg0 }));
    }
    public static global::com.dormeto.scaleupgrader.MachineType valueOfNoThrow (java.lang.String arg0)
    {
      return new com.dormeto.scaleupgrader.MachineType (valueOfNoThrow_mid2.CallObject (null, new object[] { arg0 }));
    }
  } // MachineType
} //namespace
