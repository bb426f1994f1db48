using global::Caffeine.Jni;

namespace java.security {
  /// <summary>
  /// Java interface java.security.PrivilegedExceptionAction; PrivilegedExceptionActionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PrivilegedExceptionAction {
    java.lang.Object run();
  }
}
