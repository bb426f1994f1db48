namespace java.io
{
  /// <summary>
  /// Wraps any Java OutputStream reference; only the single-int write is bound here.
  /// </summary>
  public sealed class OutputStreamJNIImpl : OutputStream
  {

    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod write_mid2;
    static OutputStreamJNIImpl()
    {
      clazz = Caffeine.Jni.JClass.ForName("java/io/OutputStream");
      // Looked up on java/io/OutputStream, so the call dispatches to whatever subclass the wrapped
      // object really is.
      write_mid2 = clazz.GetMethod("write", "(I)V");
    }
        /// <summary>Wraps a reference to the underlying java.io.OutputStreamJNIImpl instance.</summary>
    public OutputStreamJNIImpl(Caffeine.Jni.JObject other) : base(other)
    {

    }

    /// <summary>Calls the java.io.OutputStream.write method on this instance.</summary>
    public override  void write(int arg0)
    {
      // The full int is passed through; the Java write(int) contract keeps only the low eight
      // bits.
      write_mid2.CallVoid(this, arg0);
    }
  }
}
