using System;
using System.Reflection;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.DSAKeyPairGenerator; DSAKeyPairGeneratorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DSAKeyPairGenerator {
    void initialize(DSAParams arg0, SecureRandom arg1);
    void initialize(int arg0, bool arg1, SecureRandom arg2);
  }
}
