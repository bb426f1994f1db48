using System;
using System.Security;
using Caffeine.Jni;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.RSAPrivateKey; RSAPrivateKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RSAPrivateKey : global::java.security.PrivateKey, global::java.security.interfaces.RSAKey {
    global::java.math.BigInteger getPrivateExponent();
    byte[] getEncoded();
    global::java.lang.String getAlgorithm();
    global::java.lang.String getFormat();
    global::java.math.BigInteger getModulus();
  }
}
