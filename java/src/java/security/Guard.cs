using Caffeine.Jni;

namespace java.security {
  /// <summary>
  /// Java interface java.security.Guard; GuardJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Guard {
    void checkGuard(java.lang.Object arg0);
  }
}
