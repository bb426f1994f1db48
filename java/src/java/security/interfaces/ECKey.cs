using Caffeine.Jni;
using java.security.spec;
using System;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.ECKey; ECKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ECKey {
    ECParameterSpec getParams();
  }
}
