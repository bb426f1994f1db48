using System;
using Caffeine.Jni;

namespace javax.security.auth.callback {
  /// <summary>
  /// Java interface javax.security.auth.callback.Callback; CallbackJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Callback {
  }
}
