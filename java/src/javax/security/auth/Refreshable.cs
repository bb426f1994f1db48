namespace javax.security.auth {
  using global::System;
  /// <summary>
  /// Java interface javax.security.auth.Refreshable; RefreshableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Refreshable {
    void refresh();
    bool isCurrent();
  }
}
