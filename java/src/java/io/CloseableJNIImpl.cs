namespace java.io
{
  /// <summary>
  /// Wraps a Java object implementing java.io.Closeable, also exposed through the AutoCloseable
  /// interface.
  /// </summary>
  public sealed class CloseableJNIImpl : java.lang.Object, Closeable, java.lang.AutoCloseable
  {
    /// <summary>Returns the underlying Java class for the java.io.CloseableJNIImpl type.</summary>
    public static new Caffeine.Jni.JClass JClass
    {
      get {
        return clazz;
      }
    }

    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod close_mid0;
    static CloseableJNIImpl() 
    {
      clazz = Caffeine.Jni.JClass.ForName("java/io/Closeable");
      // Bound on the interface type, so close runs the wrapped object's own implementation.
      close_mid0 = clazz.GetMethod("close", "()V");
    }

    /// <summary>Wraps a reference to the underlying java.io.CloseableJNIImpl instance.</summary>
    public CloseableJNIImpl(Caffeine.Jni.JObject other) : base(other)
    {

    }

    /// <summary>Calls the java.io.Closeable.close method on this instance.</summary>
    public  void close()
    {
      // The .NET wrapper keeps its reference after this call; closing only affects the Java
      // resource.
      close_mid0.CallVoid(this, new object[] {});
    }
  }
}
