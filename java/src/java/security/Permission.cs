/*
 * Base C# proxy for Java java.security.Permission objects, reached through JNI. The static
 * constructor looks up the Java class, one constructor and the method IDs by descriptor, and
 * getName, newPermissionCollection, checkGuard and toString forward straight to the Java object.
 * getActions, implies, equals and hashCode are left abstract, so each concrete subclass supplies
 * them by forwarding through method IDs resolved on its own Java class.
 */
using Caffeine.Jni;
using java.lang;
using java.io;

namespace java.security
{
  public abstract class Permission : java.lang.Object, Guard, java.io.Serializable
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JMethod getName_mid0;
    private static readonly JMethod getActions_mid1;
    private static readonly JMethod implies_mid2;
    private static readonly JMethod newPermissionCollection_mid3;
    private static readonly JMethod checkGuard_mid4;
    private static readonly JMethod equals_mid5;
    private static readonly JMethod toString_mid6;
    private static readonly JMethod hashCode_mid7;
    public abstract java.lang.String getActions();
    public abstract bool implies(Permission arg0);
    public abstract override bool equals(java.lang.Object arg0);
    public abstract override int hashCode();
    static Permission()
    {
      clazz = JClass.ForName("java/security/Permission");
      ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
      getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
      getActions_mid1 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
      implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
      newPermissionCollection_mid3 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
      // Java checkGuard returns void, so it reports a denial by throwing SecurityException rather
      // than through a return value; the wrapper passes arg0 through unchanged.
      checkGuard_mid4 = clazz.GetMethod("checkGuard", "(Ljava/lang/Object;)V");
      equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
      hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
    }
    public Permission(java.lang.String arg0)
      : base(ctor0, new object[] { (System.Object)arg0 })
    {
    }
    /// <summary>
    /// Constructor chain point for subclasses: the caller picks the Java constructor and its
    /// arguments, and this class only passes them on to java.lang.Object.
    /// </summary>
    protected Permission(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public Permission(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    public java.lang.String getName()
    {
      /* DIRECT */java.lang.String __res = new java.lang.String(getName_mid0.CallObject(this));
      return __res;
    }
    public virtual PermissionCollection newPermissionCollection()
    {
      /* DIRECT */PermissionCollection __res = new PermissionCollectionJNIImpl(newPermissionCollection_mid3.CallObject(this));
      return __res;
    }
    public virtual void checkGuard(java.lang.Object arg0)
    {
      checkGuard_mid4.CallVoid(this, arg0);
    }
    public override java.lang.String toString()
    {
      /* DIRECT */java.lang.String __res = new java.lang.String(toString_mid6.CallObject(this));
      return __res;
    }
  }
}
