/*
 * Represents Java UnmarshalException, a RemoteException subtype, in C#. Two public constructors
 * map to the Java constructors taking a message, or a message plus a cause Exception, which are
 * resolved once by descriptor in the static constructor. A third constructor wraps an existing
 * Java object.
 */
using java.lang;
using java.rmi;
namespace java.rmi{
  public class UnmarshalException : RemoteException {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    static UnmarshalException(){
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/UnmarshalException");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
    }
    public UnmarshalException(java.lang.String arg0):base(ctor0,arg0){
    }
    public UnmarshalException(java.lang.String arg0, java.lang.Exception arg1):base(ctor1,arg0, arg1){
    }
    protected UnmarshalException(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public UnmarshalException(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
  }
}
