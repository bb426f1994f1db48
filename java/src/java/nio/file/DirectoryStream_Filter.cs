namespace java.nio.file {
  using System ;
  using Caffeine.Jni ;
  /// <summary>
  /// Java interface java.nio.file.DirectoryStream.Filter; DirectoryStream_FilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DirectoryStream_Filter {
    bool accept(java.lang.Object arg0);
  }
}
