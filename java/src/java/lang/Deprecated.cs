namespace java.lang {
  using global::System ;
  using Caffeine.Jni ;
  /// <summary>
  /// Java interface java.lang.Deprecated; DeprecatedJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Deprecated : global::java.lang.annotation.Annotation {
    bool equals(Object arg0);
    String toString();
    int hashCode();
    java.lang.Class annotationType();
  }
}
