using System;
using Caffeine.Jni;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.DSAParams; DSAParamsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DSAParams {
    java.math.BigInteger getG();
    java.math.BigInteger getP();
    java.math.BigInteger getQ();
  }
}
