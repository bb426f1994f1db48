using System;
using Caffeine.Jni;

namespace java.security {
  /// <summary>
  /// Java interface java.security.Certificate; CertificateJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Certificate {
    java.lang.String toString(bool arg0);
    void decode(java.io.InputStream arg0);
    void encode(java.io.OutputStream arg0);
    PublicKey getPublicKey();
    java.lang.String getFormat();
    Principal getPrincipal();
    Principal getGuarantor();
  }
}
