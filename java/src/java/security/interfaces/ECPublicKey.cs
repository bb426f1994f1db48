using Caffeine.Jni;
using java.lang;
using java.security.spec;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.ECPublicKey; ECPublicKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ECPublicKey : global::java.security.PublicKey, global::java.security.interfaces.ECKey {
    ECPoint getW();
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
    ECParameterSpec getParams();
  }
}
