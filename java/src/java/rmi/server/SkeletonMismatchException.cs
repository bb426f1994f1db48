/*
 * Exposes Java SkeletonMismatchException, a RemoteException subtype, to C#. The static constructor
 * resolves its single String-message constructor, which the public constructor uses, and the
 * JObject constructor wraps an exception object that already exists in Java.
 */
using java.lang;
using java.rmi;
namespace java.rmi.server{
  public class SkeletonMismatchException : java.rmi.RemoteException {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    static SkeletonMismatchException(){
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/SkeletonMismatchException");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }
    public SkeletonMismatchException(java.lang.String arg0):base(ctor0,arg0){
    }
    protected SkeletonMismatchException(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public SkeletonMismatchException(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
  }
}
