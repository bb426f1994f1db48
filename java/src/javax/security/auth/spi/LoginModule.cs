using Caffeine.Jni;

namespace javax.security.auth.spi {
  /// <summary>
  /// Java interface javax.security.auth.spi.LoginModule; LoginModuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LoginModule {
    void initialize(Subject arg0, javax.security.auth.callback.CallbackHandler arg1, java.util.Map arg2, java.util.Map arg3);
    bool abort();
    bool commit();
    bool login();
    bool logout();
  }
}
