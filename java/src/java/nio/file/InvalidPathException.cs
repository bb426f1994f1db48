/*
 * Mirrors Java InvalidPathException, an IllegalArgumentException subtype, for C# code. The static
 * constructor resolves two Java constructors and four getters once. The public constructors choose
 * a Java constructor by C# overload, and each getter calls its Java method on the wrapped object,
 * wrapping any String result in java.lang.String.
 */
using java.lang;
using java.nio.file;
namespace java.nio.file{
  public class InvalidPathException : java.lang.IllegalArgumentException {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    private static readonly Caffeine.Jni.JMethod getIndex_mid0;
    private static readonly Caffeine.Jni.JMethod getInput_mid1;
    private static readonly Caffeine.Jni.JMethod getReason_mid2;
    private static readonly Caffeine.Jni.JMethod getMessage_mid3;
    static InvalidPathException(){
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/InvalidPathException");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        getIndex_mid0 = clazz.GetMethod("getIndex","()I");
        getInput_mid1 = clazz.GetMethod("getInput","()Ljava/lang/String;");
        getReason_mid2 = clazz.GetMethod("getReason","()Ljava/lang/String;");
        getMessage_mid3 = clazz.GetMethod("getMessage","()Ljava/lang/String;");
    }
    /// <summary>
    /// Example: new InvalidPathException(input, reason, 4) sends the argument array (input, reason,
    /// 4) to ctor0, with the int boxed by the cast. Leaving out the int binds the next overload and
    /// uses ctor1.
    /// </summary>
    public InvalidPathException(java.lang.String arg0, java.lang.String arg1, int arg2):base(ctor0,arg0, arg1, (object)arg2){
    }
    public InvalidPathException(java.lang.String arg0, java.lang.String arg1):base(ctor1,arg0, arg1){
    }
    protected InvalidPathException(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public InvalidPathException(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    virtual public int getIndex() {
      int __ret = getIndex_mid0.CallInt(this);
      return __ret;
    }
    virtual public java.lang.String getInput() {
      java.lang.String __ret = new java.lang.String(getInput_mid1.CallObject(this));
      return __ret;
    }
    virtual public java.lang.String getReason() {
      java.lang.String __ret = new java.lang.String(getReason_mid2.CallObject(this));
      return __ret;
    }
    override public java.lang.String getMessage() {
      java.lang.String __ret = new java.lang.String(getMessage_mid3.CallObject(this));
      return __ret;
    }
  }
}
