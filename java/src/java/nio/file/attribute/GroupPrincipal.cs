namespace java.nio.file.attribute {
  using global::System;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.nio.file.attribute.GroupPrincipal; GroupPrincipalJNIImpl wraps objects that implement it.
  /// </summary>
  public interface GroupPrincipal : global::java.nio.file.attribute.UserPrincipal {
    bool equals(global::java.lang.Object arg0);
    global::java.lang.String toString();
    int hashCode();
    global::java.lang.String getName();
  }
}
