namespace java.lang.annotation {
  using global::System;
  /// <summary>
  /// Java interface java.lang.annotation.Annotation; AnnotationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Annotation {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Class annotationType();
  }
}
