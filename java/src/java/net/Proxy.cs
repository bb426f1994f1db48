/*
 * Wraps a Java java.net.Proxy object so .NET code can create one and call its methods through JNI.
 * The static constructor resolves the Java class, its constructor and each method once, by name
 * and JNI descriptor, into readonly static handles. Each instance method then invokes its handle
 * on this object and wraps any returned object reference in a .NET wrapper type. The nested Type
 * class does the same for the Proxy$Type enum, whose static methods are called with a null target.
 */
using Caffeine.Jni;

namespace java.net
{

  public class Proxy : java.lang.Object
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JMethod type_mid0;
    private static readonly JMethod address_mid1;
    private static readonly JMethod equals_mid2;
    private static readonly JMethod toString_mid3;
    private static readonly JMethod hashCode_mid4;

    /// <summary>
    /// Builds a new Java Proxy by running the resolved (Type, SocketAddress) constructor with both
    /// arguments in that order.
    /// </summary>
    public Proxy(Proxy.Type arg0, SocketAddress arg1) : base(ctor0, arg0, arg1) { }

    protected Proxy(JConstructor ctr, params object[] args) : base(ctr, args) { }

    /// <summary>
    /// Wraps an existing Java object reference instead of constructing a new Java object.
    /// </summary>
    public Proxy(JObject other) : base(other) { }

    static Proxy()
    {
      clazz = JClass.ForName("java/net/Proxy");
      ctor0 = clazz.GetConstructor("(Ljava/net/Proxy$Type;Ljava/net/SocketAddress;)V");
      type_mid0 = clazz.GetMethod("type", "()Ljava/net/Proxy$Type;");
      address_mid1 = clazz.GetMethod("address", "()Ljava/net/SocketAddress;");
      equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
      hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
    }

    public static JClass JClass
    {
      get { return clazz; }
    }

    public virtual Proxy.Type type()
    {
      Proxy.Type __result = new java.net.Proxy.Type(type_mid0.CallObject(this));
      return __result;
    }

    public virtual SocketAddress address()
    {
      // The reference is wrapped in SocketAddressJNIImpl and returned through the SocketAddress
      // type.
      SocketAddressJNIImpl __result = new SocketAddressJNIImpl(address_mid1.CallObject(this));
      return __result;
    }

    public sealed override bool equals(java.lang.Object arg0)
    {
      bool __result = equals_mid2.CallBoolean(this, arg0);
      return __result;
    }

    public override java.lang.String toString()
    {
      java.lang.String __result = new java.lang.String(toString_mid3.CallObject(this));
      return __result;
    }

    public sealed override int hashCode()
    {
      int __result = hashCode_mid4.CallInt(this);
      return __result;
    }

    public sealed class Type : java.lang.Enum
    {
      private static readonly JClass clazz;
      private static readonly JMethod values_mid0;
      private static readonly JMethod valueOf_mid1;

      protected Type(JConstructor ctr, params object[] args) : base(ctr, args) { }

      public Type(JObject other) : base(other) { }

      static Type()
      {
        clazz = JClass.ForName("java/net/Proxy$Type");
        values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/net/Proxy$Type;");
        valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/net/Proxy$Type;");
      }

      public static JClass JClass
      {
        get { return clazz; }
      }

      public static Proxy.Type[] values()
      {
        // values is static, so null is passed as the target; the Java array is wrapped and its
        // Elements are cast to Proxy.Type[].
        JObjectArray __jarray = new JObjectArray(values_mid0.CallObject(null));
        return (Proxy.Type[])((JArray)__jarray).Elements;
      }

      public static Proxy.Type valueOf(java.lang.String arg0)
      {
        Proxy.Type __result = new java.net.Proxy.Type(valueOf_mid1.CallObject(null, arg0));
        return __result;
      }
    }
  }

}
