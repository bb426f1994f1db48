/*
 * Declares the RSA public key contract, combining PublicKey and RSAKey. getModulus is declared
 * here and again in RSAKey.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.math;
using java.security;
using java.security.spec;
using java.security.interfaces;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.RSAPublicKey; RSAPublicKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RSAPublicKey : global::java.security.PublicKey, global::java.security.interfaces.RSAKey {
    /// <summary>
    /// Together with getModulus, this gives the whole public key.
    /// </summary>
    BigInteger getPublicExponent();
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
    BigInteger getModulus();
  }
}
