/*
 * Wraps a Java java.rmi.activation.ActivationDesc through JNI. Class, constructor and method
 * handles are resolved once, by JNI signature, into static fields that all instances share. Each
 * constructor either builds a new Java object through one of four signatures or adopts an existing
 * reference. Each accessor forwards to the Java method on the wrapped object and wraps what it
 * returns.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.rmi.activation {
  public sealed class ActivationDesc : global::java.lang.Object, global::java.io.Serializable {
    /// <summary>
    /// Static initializers run in textual order, so this handle must stay above every field that
    /// calls GetConstructor or GetMethod on it. If it moved lower, those calls would run while it
    /// is still null.
    /// </summary>
    private static readonly JClass clazz = JClass.ForName("java/rmi/activation/ActivationDesc");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// The descriptor lists the parameter types, then the return type: an ActivationGroupID, two
    /// Strings, a MarshalledObject and Z (boolean), returning V (void). These match the five C#
    /// parameters in order.
    /// </summary>
    private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/rmi/activation/ActivationGroupID;Ljava/lang/String;Ljava/lang/String;Ljava/rmi/MarshalledObject;Z)V");
    public ActivationDesc(global::java.rmi.activation.ActivationGroupID arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::java.rmi.MarshalledObject arg3, bool arg4)
    : base(ctor0, arg0, arg1, arg2, arg3, arg4) {
    }

    /// <summary>
    /// This is the ctor0 signature without the trailing boolean, so no restart flag is passed to
    /// Java.
    /// </summary>
    private static readonly JConstructor ctor1 = ActivationDesc.clazz.GetConstructor("(Ljava/rmi/activation/ActivationGroupID;Ljava/lang/String;Ljava/lang/String;Ljava/rmi/MarshalledObject;)V");
    public ActivationDesc(global::java.rmi.activation.ActivationGroupID arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::java.rmi.MarshalledObject arg3)
    : base(ctor1, arg0, arg1, arg2, arg3) {
    }

    private static readonly JConstructor ctor2 = ActivationDesc.clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/rmi/MarshalledObject;Z)V");
    public ActivationDesc(global::java.lang.String arg0, global::java.lang.String arg1, global::java.rmi.MarshalledObject arg2, bool arg3)
    : base(ctor2, arg0, arg1, arg2, arg3) {
    }

    private static readonly JConstructor ctor3 = ActivationDesc.clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/rmi/MarshalledObject;)V");
    public ActivationDesc(global::java.lang.String arg0, global::java.lang.String arg1, global::java.rmi.MarshalledObject arg2)
    : base(ctor3, arg0, arg1, arg2) {
    }

    protected ActivationDesc(JConstructor ctr, params object[] args) : base(ctr, args) {
    }
    
    public ActivationDesc(JObject other) : base(other) {
    }
    private static readonly JMethod getLocation_mid0 = clazz.GetMethod("getLocation", "()Ljava/lang/String;");
    private static readonly JMethod getClassName_mid1 = ActivationDesc.clazz.GetMethod("getClassName", "()Ljava/lang/String;");
    private static readonly JMethod getData_mid2 = ActivationDesc.clazz.GetMethod("getData", "()Ljava/rmi/MarshalledObject;");
    private static readonly JMethod getGroupID_mid3 = ActivationDesc.clazz.GetMethod("getGroupID", "()Ljava/rmi/activation/ActivationGroupID;");
    /// <summary>
    /// Z in the return position marks a Java boolean, which is why getRestartMode uses CallBoolean
    /// rather than CallObject.
    /// </summary>
    private static readonly JMethod getRestartMode_mid4 = ActivationDesc.clazz.GetMethod("getRestartMode", "()Z");
    private static readonly JMethod equals_mid5 = ActivationDesc.clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
    private static readonly JMethod hashCode_mid6 = ActivationDesc.clazz.GetMethod("hashCode", "()I");
    public global::java.lang.String getLocation() {
      return new global::java.lang.String(getLocation_mid0.CallObject(this));
    }

    public global::java.lang.String getClassName() {
      return new global::java.lang.String(getClassName_mid1.CallObject(this));
    }

    public global::java.rmi.MarshalledObject getData() {
      return new global::java.rmi.MarshalledObject(getData_mid2.CallObject(this));
    }

    public global::java.rmi.activation.ActivationGroupID getGroupID() {
      return new global::java.rmi.activation.ActivationGroupID(getGroupID_mid3.CallObject(this));
    }

    public bool getRestartMode() {
      return getRestartMode_mid4.CallBoolean(this);
    }

    /// <summary>
    /// Equality and hashing are both answered by the Java object, so two wrappers compare by the
    /// Java rules rather than by C# reference.
    /// </summary>
    public override bool equals(global::java.lang.Object arg0) {
      return equals_mid5.CallBoolean(this, arg0);
    }

    public override int hashCode() {
      return hashCode_mid6.CallInt(this);
    }
  }
}
