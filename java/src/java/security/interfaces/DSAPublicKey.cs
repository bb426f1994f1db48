using Caffeine.Jni;
using System;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.DSAPublicKey; DSAPublicKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DSAPublicKey : global::java.security.interfaces.DSAKey, global::java.security.PublicKey {
    java.math.BigInteger getY();
    DSAParams getParams();
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
  }
}
