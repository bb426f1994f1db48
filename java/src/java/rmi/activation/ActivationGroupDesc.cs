/*
 * Wraps Java ActivationGroupDesc and its nested CommandEnvironment for C# callers. Each class
 * resolves its Java class, constructors and methods once in its own static constructor and
 * forwards every call to the Java object. Returned references come back as new C# wrappers built
 * through the JObject constructors. getCommandEnvironment links the two classes by wrapping its
 * result as a CommandEnvironment, and both outer constructors take a CommandEnvironment argument.
 */
using java.lang;
using java.io;
using java.rmi.activation;
using java.rmi;
using java.util;
namespace java.rmi.activation{
  public sealed class ActivationGroupDesc : java.lang.Object, java.io.Serializable {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    private static readonly Caffeine.Jni.JMethod getLocation_mid0;
    private static readonly Caffeine.Jni.JMethod getClassName_mid1;
    private static readonly Caffeine.Jni.JMethod getData_mid2;
    private static readonly Caffeine.Jni.JMethod getCommandEnvironment_mid3;
    private static readonly Caffeine.Jni.JMethod getPropertyOverrides_mid4;
    private static readonly Caffeine.Jni.JMethod equals_mid5;
    private static readonly Caffeine.Jni.JMethod hashCode_mid6;
    static ActivationGroupDesc(){
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/ActivationGroupDesc");
        // This shorter constructor takes only a Properties and a CommandEnvironment. The next one
        // adds two Strings and a MarshalledObject in front of those two, in the order its
        // descriptor lists them.
        ctor0 = clazz.GetConstructor("(Ljava/util/Properties;Ljava/rmi/activation/ActivationGroupDesc$CommandEnvironment;)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/rmi/MarshalledObject;Ljava/util/Properties;Ljava/rmi/activation/ActivationGroupDesc$CommandEnvironment;)V");
        getLocation_mid0 = clazz.GetMethod("getLocation","()Ljava/lang/String;");
        getClassName_mid1 = clazz.GetMethod("getClassName","()Ljava/lang/String;");
        getData_mid2 = clazz.GetMethod("getData","()Ljava/rmi/MarshalledObject;");
        getCommandEnvironment_mid3 = clazz.GetMethod("getCommandEnvironment","()Ljava/rmi/activation/ActivationGroupDesc$CommandEnvironment;");
        getPropertyOverrides_mid4 = clazz.GetMethod("getPropertyOverrides","()Ljava/util/Properties;");
        equals_mid5 = clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
        hashCode_mid6 = clazz.GetMethod("hashCode","()I");
    }
    /// <summary>
    /// Arguments go into the params array in parameter order, so that order must match the
    /// descriptor of ctor0.
    /// </summary>
    public ActivationGroupDesc(java.util.Properties arg0, java.rmi.activation.ActivationGroupDesc.CommandEnvironment arg1):base(ctor0,arg0, arg1){
    }
    /// <summary>
    /// Example: the arguments (s1, s2, data, props, env) reach ctor1 in that order. Swapping the
    /// two Strings still compiles, because they share a type, but sends each to the other Java
    /// parameter.
    /// </summary>
    public ActivationGroupDesc(java.lang.String arg0, java.lang.String arg1, java.rmi.MarshalledObject arg2, java.util.Properties arg3, java.rmi.activation.ActivationGroupDesc.CommandEnvironment arg4):base(ctor1,arg0, arg1, arg2, arg3, arg4){
    }
    protected ActivationGroupDesc(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public ActivationGroupDesc(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    public java.lang.String getLocation() {
      java.lang.String __ret = new java.lang.String(getLocation_mid0.CallObject(this));
      return __ret;
    }
    public java.lang.String getClassName() {
      java.lang.String __ret = new java.lang.String(getClassName_mid1.CallObject(this));
      return __ret;
    }
    public java.rmi.MarshalledObject getData() {
      // The returned reference is wrapped through MarshalledObject's public JObject constructor,
      // as the other getters do with their own result types.
      java.rmi.MarshalledObject __ret = new java.rmi.MarshalledObject(getData_mid2.CallObject(this));
      return __ret;
    }
    public ActivationGroupDesc.CommandEnvironment getCommandEnvironment() {
      java.rmi.activation.ActivationGroupDesc.CommandEnvironment __ret = new java.rmi.activation.ActivationGroupDesc.CommandEnvironment(getCommandEnvironment_mid3.CallObject(this));
      return __ret;
    }
    public java.util.Properties getPropertyOverrides() {
      java.util.Properties __ret = new java.util.Properties(getPropertyOverrides_mid4.CallObject(this));
      return __ret;
    }
    /// <summary>
    /// Both equals and hashCode are answered by the Java object rather than computed in C#.
    /// </summary>
    override public bool equals(java.lang.Object arg0) {
      bool __ret = equals_mid5.CallBoolean(this, arg0);
      return __ret;
    }
    override public int hashCode() {
      int __ret = hashCode_mid6.CallInt(this);
      return __ret;
    }
    /// <summary>
    /// Nested wrapper for the Java inner class, whose binary name in the lookup below uses $. It
    /// has its own static fields, separate from the outer class's fields of the same names.
    /// </summary>
    public class CommandEnvironment : java.lang.Object, java.io.Serializable {
      private static readonly Caffeine.Jni.JClass clazz;
      private static readonly Caffeine.Jni.JConstructor ctor0;
      private static readonly Caffeine.Jni.JMethod getCommandOptions_mid0;
      private static readonly Caffeine.Jni.JMethod getCommandPath_mid1;
      private static readonly Caffeine.Jni.JMethod equals_mid2;
      private static readonly Caffeine.Jni.JMethod hashCode_mid3;
      static CommandEnvironment(){
          clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/ActivationGroupDesc$CommandEnvironment");
          // The descriptor takes a String and a String array; the C# String[] argument is passed
          // straight through in the params array.
          ctor0 = clazz.GetConstructor("(Ljava/lang/String;[Ljava/lang/String;)V");
          getCommandOptions_mid0 = clazz.GetMethod("getCommandOptions","()[Ljava/lang/String;");
          getCommandPath_mid1 = clazz.GetMethod("getCommandPath","()Ljava/lang/String;");
          equals_mid2 = clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
          hashCode_mid3 = clazz.GetMethod("hashCode","()I");
      }
      public CommandEnvironment(java.lang.String arg0, java.lang.String[] arg1):base(ctor0,arg0, arg1){
      }
      protected CommandEnvironment(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
      }
      public CommandEnvironment(Caffeine.Jni.JObject other):base(other){
      }
      public static Caffeine.Jni.JClass JClass {get {return clazz;}}
      public virtual java.lang.String[] getCommandOptions() {
        // Receives the Java String array as a plain JObject, wraps it in a JObjectArray, and
        // returns its Elements as a String[] through a cast via object.
        Caffeine.Jni.JObject __ret = getCommandOptions_mid0.CallObject(this);
        return (java.lang.String[])(object) new Caffeine.Jni.JObjectArray(__ret).Elements;
      }
      public virtual java.lang.String getCommandPath() {
        java.lang.String __ret = new java.lang.String(getCommandPath_mid1.CallObject(this));
        return __ret;
      }
      override public bool equals(java.lang.Object arg0) {
        bool __ret = equals_mid2.CallBoolean(this, arg0);
        return __ret;
      }
      override public int hashCode() {
        int __ret = hashCode_mid3.CallInt(this);
        return __ret;
      }
    }
  }
}
