/*
 * Proxy for Java java.util.PropertyPermission, built from a property name and an actions string
 * through the two-String Java constructor. Construction goes through BasicPermission's protected
 * constructor, so exactly one Java PropertyPermission object is made. equals, hashCode,
 * getActions, implies and newPermissionCollection forward to that object through method IDs
 * resolved on PropertyPermission itself.
 */
using Caffeine.Jni;
using java.lang;
using java.io;
using java.security;

namespace java.util
{
  public sealed class PropertyPermission : java.security.BasicPermission
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JMethod equals_mid0;
    private static readonly JMethod hashCode_mid1;
    private static readonly JMethod getActions_mid2;
    private static readonly JMethod implies_mid3;
    private static readonly JMethod newPermissionCollection_mid4;
    static PropertyPermission()
    {
      clazz = JClass.ForName("java/util/PropertyPermission");
      // Java PropertyPermission accepts actions such as "read", "write" or "read,write" and
      // rejects other action strings with IllegalArgumentException.
      ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
      equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
      getActions_mid2 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
      implies_mid3 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
      newPermissionCollection_mid4 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
    }
    public PropertyPermission(java.lang.String arg0, java.lang.String arg1)
      : base(ctor0, new object[] { (System.Object)arg0, (System.Object)arg1 })
    {
    }
    protected PropertyPermission(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public PropertyPermission(JObject other) : base(other) { }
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
    /// <summary>
    /// Java implies checks that arg0 is a PropertyPermission whose name matches this name or its
    /// trailing wildcard, and whose actions are a subset of these. For example, name "user.*" with
    /// "read" implies "user.home" with "read".
    /// </summary>
    public override bool implies(java.security.Permission arg0)
    {
      /* DIRECT */bool __res = implies_mid3.CallBoolean(this, arg0);
      return __res;
    }
    public override java.security.PermissionCollection newPermissionCollection()
    {
      /* DIRECT */java.security.PermissionCollection __res = new java.security.PermissionCollectionJNIImpl(newPermissionCollection_mid4.CallObject(this));
      return __res;
    }
  }
}
