/*
 * Wraps Java VMID. The public constructor creates a new Java VMID through its no-argument
 * constructor, the instance methods forward equals, toString and hashCode to it, and isUnique
 * calls a static Java method without any object. All IDs are resolved once in the static
 * constructor.
 */
using java.lang;
using java.io;
namespace java.rmi.dgc{
  public sealed class VMID : java.lang.Object, java.io.Serializable {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JMethod isUnique_mid0;
    private static readonly Caffeine.Jni.JMethod equals_mid1;
    private static readonly Caffeine.Jni.JMethod toString_mid2;
    private static readonly Caffeine.Jni.JMethod hashCode_mid3;
    static VMID(){
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/dgc/VMID");
        ctor0 = clazz.GetConstructor("()V");
        // isUnique is resolved with GetStaticMethod, unlike the instance methods below, so it is
        // called with no receiver object.
        isUnique_mid0 = clazz.GetStaticMethod("isUnique","()Z");
        equals_mid1 = clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
        toString_mid2 = clazz.GetMethod("toString","()Ljava/lang/String;");
        hashCode_mid3 = clazz.GetMethod("hashCode","()I");
    }
    public VMID():base(ctor0){
    }
    protected VMID(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public VMID(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    public static bool isUnique() {
      // The null, typed as JObject, fills the receiver position, because a static Java method has
      // no object.
      bool __ret = isUnique_mid0.CallBoolean((Caffeine.Jni.JObject)null);
      return __ret;
    }
    override public bool equals(java.lang.Object arg0) {
      bool __ret = equals_mid1.CallBoolean(this, arg0);
      return __ret;
    }
    override public java.lang.String toString() {
      java.lang.String __ret = new java.lang.String(toString_mid2.CallObject(this));
      return __ret;
    }
    override public int hashCode() {
      int __ret = hashCode_mid3.CallInt(this);
      return __ret;
    }
  }
}
