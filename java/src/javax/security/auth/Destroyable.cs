namespace javax.security.auth {
  /// <summary>
  /// Java interface javax.security.auth.Destroyable; DestroyableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Destroyable {
    void destroy();
    bool isDestroyed();
  }
}
