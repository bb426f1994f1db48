/*
 * Declares the multi-prime RSA private key contract, extending RSAPrivateKey and declaring again
 * the getters RSAPrivateKey already lists.
 */
using Caffeine.Jni;
using System;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.RSAMultiPrimePrivateCrtKey; RSAMultiPrimePrivateCrtKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RSAMultiPrimePrivateCrtKey : global::java.security.interfaces.RSAPrivateKey {
    java.math.BigInteger getPublicExponent();
    java.math.BigInteger getCrtCoefficient();
    /// <summary>
    /// Holds the third and later primes. The first two come from getPrimeP and getPrimeQ.
    /// </summary>
    java.security.spec.RSAOtherPrimeInfo[] getOtherPrimeInfo();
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
