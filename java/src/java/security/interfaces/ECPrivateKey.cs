using System;
using System.Reflection;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.ECPrivateKey; ECPrivateKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ECPrivateKey : global::java.security.PrivateKey, global::java.security.interfaces.ECKey {
    java.math.BigInteger getS();
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
    java.security.spec.ECParameterSpec getParams();
  }
}
