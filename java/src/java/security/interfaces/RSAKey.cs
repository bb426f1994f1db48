using Caffeine.Jni;
using System;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.RSAKey; RSAKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RSAKey {
    java.math.BigInteger getModulus();
  }
}
