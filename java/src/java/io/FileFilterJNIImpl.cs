namespace java.io
{
  /// <summary>
  /// Wraps a Java object implementing java.io.FileFilter so .NET code can call its accept method.
  /// </summary>
  public sealed class FileFilterJNIImpl : java.lang.Object, FileFilter
  {
    /// <summary>Returns the underlying Java class for the java.io.FileFilterJNIImpl type.</summary>
    public static new Caffeine.Jni.JClass JClass
    {
      get {
        return clazz;
      }
    }

    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod accept_mid0;
    static FileFilterJNIImpl()
    {
      clazz = Caffeine.Jni.JClass.ForName("java/io/FileFilter");
      // Resolved on the interface, so accept dispatches to the implementing Java class of the
      // wrapped object.
      accept_mid0 = clazz.GetMethod("accept", "(Ljava/io/File;)Z");
    }

    /// <summary>Wraps a reference to the underlying java.io.FileFilterJNIImpl instance.</summary>
    public FileFilterJNIImpl(Caffeine.Jni.JObject other) : base(other)
    {

    }

    /// <summary>Calls the java.io.FileFilter.accept method on this instance.</summary>
    public  bool accept(File arg0)
    {
      // The Java boolean result comes back directly; a Java exception during accept surfaces
      // through the bridge call.
      var ret = accept_mid0.CallBoolean(this, arg0);
      return ret;
    }
  }
}
