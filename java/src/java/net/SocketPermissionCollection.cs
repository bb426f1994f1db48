/*
 * Wraps a Java SocketPermissionCollection object for C# callers. The static constructor looks up
 * the Java class once and resolves its no-argument constructor and the add, elements and implies
 * methods by JNI signature. Each C# override forwards to the matching Java method on the wrapped
 * object. The permissions are held on the Java side, so an add changes what later implies and
 * elements calls see.
 */
using java.net;
using java.security;
using java.io;
using java.lang;
namespace java.net{
  internal sealed class SocketPermissionCollection : java.security.PermissionCollection, java.io.Serializable {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JMethod add_mid0;
    private static readonly Caffeine.Jni.JMethod elements_mid1;
    private static readonly Caffeine.Jni.JMethod implies_mid2;
    static SocketPermissionCollection(){
        clazz = Caffeine.Jni.JClass.ForName("java/net/SocketPermissionCollection");
        ctor0 = clazz.GetConstructor("()V");
        add_mid0 = clazz.GetMethod("add","(Ljava/security/Permission;)V");
        elements_mid1 = clazz.GetMethod("elements","()Ljava/util/Enumeration;");
        implies_mid2 = clazz.GetMethod("implies","(Ljava/security/Permission;)Z");
    }
    public SocketPermissionCollection():base(ctor0){
    }
    protected SocketPermissionCollection(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public SocketPermissionCollection(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    override public void add(java.security.Permission arg0) {
      add_mid0.CallVoid(this, arg0);
    }
    override public java.util.Enumeration elements() {
      // The returned Java Enumeration reference is wrapped in a new EnumerationJNIImpl on each
      // call, so callers reach it through the java.util.Enumeration type.
      java.util.EnumerationJNIImpl __ret = new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this));
      return __ret;
    }
    override public bool implies(java.security.Permission arg0) {
      bool __ret = implies_mid2.CallBoolean(this, arg0);
      return __ret;
    }
  }
}
