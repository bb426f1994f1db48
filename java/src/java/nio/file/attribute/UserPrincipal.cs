namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.UserPrincipal; UserPrincipalJNIImpl wraps objects that implement it.
  /// </summary>
  public interface UserPrincipal : global::java.security.Principal {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.String getName();
  }
}
