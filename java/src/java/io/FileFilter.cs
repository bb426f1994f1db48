namespace java.io {
  /// <summary>
  /// Java interface java.io.FileFilter; FileFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileFilter {
    bool accept(File arg0);
  }
}
