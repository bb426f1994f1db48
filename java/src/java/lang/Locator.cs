namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.Locator; LocatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Locator {
    int getLineNumber();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    int getColumnNumber();
  }
}
