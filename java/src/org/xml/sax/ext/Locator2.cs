namespace org.xml.sax.ext {
  using Caffeine;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.xml.sax.ext.Locator2; Locator2JNIImpl wraps objects that implement it.
  /// </summary>
  public interface Locator2 : global::org.xml.sax.Locator {
    java.lang.String getEncoding();
    java.lang.String getXMLVersion();
    int getLineNumber();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    int getColumnNumber();
  }
}
