using Caffeine.Jni;

namespace javax.security.auth.callback {
  /// <summary>
  /// Java interface javax.security.auth.callback.CallbackHandler; CallbackHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CallbackHandler {
    void handle(Callback[] arg0);
  }
}
