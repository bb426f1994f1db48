using Caffeine.Jni;

namespace java.lang {
  /// <summary>
  /// Java interface java.lang.AutoCloseable; AutoCloseableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AutoCloseable {
    void close();
  }
}
