/*
 * Wraps a Java java.util.zip.Checksum reference and forwards every call to it, so the running
 * checksum state lives in the JVM object rather than in C#.
 */
using Caffeine.Jni;

namespace java.util.zip
{
  public sealed class ChecksumJNIImpl : java.lang.Object, Checksum
  {
    private static readonly JClass clazz;
    private static readonly JMethod getValue_mid0;
    private static readonly JMethod reset_mid1;
    private static readonly JMethod update_mid2;
    private static readonly JMethod update_mid3;
    static ChecksumJNIImpl()
    {
      clazz = JClass.ForName("java/util/zip/Checksum");
      getValue_mid0 = clazz.GetMethod("getValue", "()J");
      reset_mid1 = clazz.GetMethod("reset", "()V");
      // "([BII)V" takes a byte array, a start offset and a byte count; "(I)V" below feeds a single
      // byte held in an int.
      update_mid2 = clazz.GetMethod("update", "([BII)V");
      update_mid3 = clazz.GetMethod("update", "(I)V");
    }
    public ChecksumJNIImpl(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    /// <summary>
    /// Reads the current value without resetting it; reset starts a new checksum.
    /// </summary>
    public long getValue()
    {
      /* DIRECT */long __res = getValue_mid0.CallLong(this);
      return __res;
    }
    public void reset()
    {
      reset_mid1.CallVoid(this);
    }
    public void update(byte[] arg0, int arg1, int arg2)
    {
      update_mid2.CallVoid(this, arg0, arg1, arg2);
    }
    public void update(int arg0)
    {
      update_mid3.CallVoid(this, arg0);
    }
  }
}
