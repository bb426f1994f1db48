namespace java.io {
  /// <summary>
  /// Java interface java.io.Closeable; CloseableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Closeable : global::java.lang.AutoCloseable {
    void close();
  }
}
