namespace java.security {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.security.PrivilegedAction; PrivilegedActionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PrivilegedAction {
    global::java.lang.Object run();
  }
}
