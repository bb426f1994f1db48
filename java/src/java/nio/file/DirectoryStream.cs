namespace java.nio.file {
  using System ;
  using Caffeine.Jni ;
  /// <summary>
  /// Java interface java.nio.file.DirectoryStream; DirectoryStreamJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DirectoryStream : global::java.io.Closeable, global::java.lang.Iterable {
    java.util.Iterator iterator();
    void close();
  }
}
