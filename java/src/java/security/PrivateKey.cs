using System;
using Caffeine.Jni;

namespace java.security {
  /// <summary>
  /// Java interface java.security.PrivateKey; PrivateKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PrivateKey : global::java.security.Key {
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
  }
}
