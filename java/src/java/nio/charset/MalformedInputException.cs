/*
 * Lets C# code create and inspect Java MalformedInputException objects. The Java class, its
 * int-argument constructor and two getters are resolved once in the static constructor, and each
 * call is forwarded through those cached IDs.
 */
using java.lang;
using java.nio.charset;
namespace java.nio.charset{
  public class MalformedInputException : java.nio.charset.CharacterCodingException {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JMethod getInputLength_mid0;
    private static readonly Caffeine.Jni.JMethod getMessage_mid1;
    static MalformedInputException(){
        clazz = Caffeine.Jni.JClass.ForName("java/nio/charset/MalformedInputException");
        // The "(I)V" descriptor means one Java int argument and no return value; the public
        // constructor boxes its int so it fits the params object array passed to the base class.
        ctor0 = clazz.GetConstructor("(I)V");
        getInputLength_mid0 = clazz.GetMethod("getInputLength","()I");
        getMessage_mid1 = clazz.GetMethod("getMessage","()Ljava/lang/String;");
    }
    public MalformedInputException(int arg0):base(ctor0,(object)arg0){
    }
    protected MalformedInputException(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public MalformedInputException(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    virtual public int getInputLength() {
      int __ret = getInputLength_mid0.CallInt(this);
      return __ret;
    }
    override public java.lang.String getMessage() {
      java.lang.String __ret = new java.lang.String(getMessage_mid1.CallObject(this));
      return __ret;
    }
  }
}
