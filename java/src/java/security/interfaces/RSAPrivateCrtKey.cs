/*
 * Declares the RSA private key contract in Chinese Remainder Theorem form, extending RSAPrivateKey
 * and declaring again the getters it already lists.
 */
using Caffeine.Jni;
using java.lang;
using java.math;
using java.io;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.RSAPrivateCrtKey; RSAPrivateCrtKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RSAPrivateCrtKey : global::java.security.interfaces.RSAPrivateKey {
    java.math.BigInteger getPublicExponent();
    /// <summary>
    /// This is the inverse of q modulo p, so p 13 and q 11 give 6.
    /// </summary>
    java.math.BigInteger getCrtCoefficient();
    java.math.BigInteger getPrimeExponentP();
    java.math.BigInteger getPrimeExponentQ();
    java.math.BigInteger getPrimeP();
    java.math.BigInteger getPrimeQ();
    java.math.BigInteger getPrivateExponent();
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
    java.math.BigInteger getModulus();
  }
}
