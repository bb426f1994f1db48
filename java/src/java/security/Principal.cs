namespace java.security {
  /// <summary>
  /// Java interface java.security.Principal; PrincipalJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Principal {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.String getName();
  }
}
