using global::Caffeine.Jni;

namespace java.security {
  /// <summary>
  /// Java interface java.security.PublicKey; PublicKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PublicKey : global::java.security.Key {
    byte[] getEncoded();
    java.lang.String getAlgorithm();
    java.lang.String getFormat();
  }
}
