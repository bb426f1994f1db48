namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.ErrorHandler; ErrorHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ErrorHandler {
    void error(SAXParseException arg0);
    void warning(SAXParseException arg0);
    void fatalError(SAXParseException arg0);
  }
}
