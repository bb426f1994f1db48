namespace java.security.cert {
  /// <summary>
  /// Java interface java.security.cert.X509Extension; X509ExtensionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface X509Extension {
    byte[] getExtensionValue(global::java.lang.String arg0);
    global::java.util.Set getCriticalExtensionOIDs();
    global::java.util.Set getNonCriticalExtensionOIDs();
    bool hasUnsupportedCriticalExtension();
  }
}
