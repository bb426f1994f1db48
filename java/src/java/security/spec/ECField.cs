using Caffeine.Jni;

namespace java.security.spec {
  /// <summary>
  /// Java interface java.security.spec.ECField; ECFieldJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ECField {
    int getFieldSize();
  }
}
