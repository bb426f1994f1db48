/*
 * Concrete wrapper for a Java URLConnection reference; it resolves the connect handle itself and
 * invokes it on the wrapped object, so callers can hold the abstract URLConnection type.
 */
using Caffeine.Jni;

namespace java.net
{

  public sealed class URLConnectionJNIImpl : URLConnection
  {
    private static readonly JClass clazz;
    private static readonly JMethod connect_mid5;

    public URLConnectionJNIImpl(JObject other) : base(other) { }

    static URLConnectionJNIImpl()
    {
      clazz = JClass.ForName("java/net/URLConnection");
      connect_mid5 = clazz.GetMethod("connect", "()V");
    }

    public override void connect()
    {
      connect_mid5.CallVoid(this);
    }
  }

}
