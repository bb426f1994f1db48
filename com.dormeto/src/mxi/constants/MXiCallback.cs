using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants {
  /// <summary>
  /// Java interface com.dormeto.mxi.constants.MXiCallback; MXiCallbackJNIImpl wraps objects that implement it.
  /// </summary>
  public interface MXiCallback {
  }
}
