/*
 * Wraps a Java java.security.BasicPermission object so C# code can call its permission methods
 * through JNI. The static constructor runs once, before any instance is used, and resolves the
 * Java class and its constructor and method IDs by JNI type descriptor. Each instance method then
 * forwards to the Java object and wraps object results in C# proxy types. Subclasses pass their
 * own Java constructor down the constructor chain to Permission, so only one Java object is built,
 * and it has the subclass's class.
 */
using Caffeine.Jni;
using java.lang;
using java.io;

namespace java.security
{
  public abstract class BasicPermission : Permission, java.io.Serializable
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod equals_mid0;
    private static readonly JMethod hashCode_mid1;
    private static readonly JMethod getActions_mid2;
    private static readonly JMethod implies_mid3;
    private static readonly JMethod newPermissionCollection_mid4;
    static BasicPermission()
    {
      clazz = JClass.ForName("java/security/BasicPermission");
      // Descriptor (String, String) returning void takes a name plus an actions string; the
      // one-argument form below takes only the name.
      ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
      equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
      getActions_mid2 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
      implies_mid3 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
      newPermissionCollection_mid4 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
    }
    public BasicPermission(java.lang.String arg0, java.lang.String arg1)
      : base(ctor0, new object[] { (System.Object)arg0, (System.Object)arg1 })
    {
    }
    public BasicPermission(java.lang.String arg0)
      : base(ctor1, new object[] { (System.Object)arg0 })
    {
    }
    /// <summary>
    /// Lets a subclass such as PropertyPermission pass its own resolved Java constructor and
    /// arguments on to Permission, so the Java object built is of the subclass's class.
    /// </summary>
    protected BasicPermission(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public BasicPermission(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    public override bool equals(java.lang.Object arg0)
    {
      /* DIRECT */bool __res = equals_mid0.CallBoolean(this, arg0);
      return __res;
    }
    public override int hashCode()
    {
      /* DIRECT */int __res = hashCode_mid1.CallInt(this);
      return __res;
    }
    public override java.lang.String getActions()
    {
      /* DIRECT */java.lang.String __res = new java.lang.String(getActions_mid2.CallObject(this));
      return __res;
    }
    public override bool implies(Permission arg0)
    {
      /* DIRECT */bool __res = implies_mid3.CallBoolean(this, arg0);
      return __res;
    }
    public override PermissionCollection newPermissionCollection()
    {
      /* DIRECT */PermissionCollection __res = new PermissionCollectionJNIImpl(newPermissionCollection_mid4.CallObject(this));
      return __res;
    }
  }
}
