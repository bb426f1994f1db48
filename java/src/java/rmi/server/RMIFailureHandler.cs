namespace java.rmi.server {
  using global::System;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.rmi.server.RMIFailureHandler; RMIFailureHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RMIFailureHandler {
    bool failure(global::java.lang.Exception arg0);
  }
}
