namespace java.lang {
  /// <summary>
  /// Java interface java.lang.Override; OverrideJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Override : global::java.lang.annotation.Annotation {
    bool equals(java.lang.Object arg0);
    String toString();
    int hashCode();
    java.lang.Class annotationType();
  }
}
