namespace java.security.interfaces {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.security.interfaces.DSAPrivateKey; DSAPrivateKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DSAPrivateKey : global::java.security.interfaces.DSAKey, global::java.security.PrivateKey {
    global::java.math.BigInteger getX();
    DSAParams getParams();
    byte[] getEncoded();
    global::java.lang.String getAlgorithm();
    global::java.lang.String getFormat();
  }
}
