using Caffeine.Jni;

namespace java.lang {
  /// <summary>
  /// Java interface java.lang.SafeVarargs; SafeVarargsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SafeVarargs : global::java.lang.annotation.Annotation {
    bool equals(Object arg0);
    String toString();
    int hashCode();
    Class annotationType();
  }
}
