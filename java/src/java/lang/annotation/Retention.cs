namespace java.lang.annotation {
  /// <summary>
  /// Java interface java.lang.annotation.Retention; RetentionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Retention : global::java.lang.annotation.Annotation {
    RetentionPolicy value();
    bool equals(Object arg0);
    String toString();
    int hashCode();
    Class annotationType();
  }
}
