/*
 * Proxy for Java java.util.zip.ZipError, an InternalError subtype; a new one is built on the Java
 * side from a message string, or an existing Java error reference is wrapped.
 */
using java.lang;
using Caffeine.Jni;

namespace java.util.zip
{
  public class ZipError : InternalError
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    static ZipError()
    {
      clazz = JClass.ForName("java/util/zip/ZipError");
      ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }
    public ZipError(java.lang.String arg0)
      : base(ctor0, new object[] { (System.Object)arg0 })
    {
    }
    protected ZipError(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public ZipError(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
  }
}
