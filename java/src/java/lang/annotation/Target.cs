namespace java.lang.annotation {
  /// <summary>
  /// Java interface java.lang.annotation.Target; TargetJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Target : global::java.lang.annotation.Annotation {
    ElementType[] value();
    bool equals(java.lang.Object arg0);
    String toString();
    int hashCode();
    java.lang.Class annotationType();
  }
}
