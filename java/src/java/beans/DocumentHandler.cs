namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.DocumentHandler; DocumentHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentHandler {
    void endElement(java.lang.String arg0);
    void startElement(java.lang.String arg0, AttributeList arg1);
    void characters(char[] arg0, int arg1, int arg2);
    void startDocument();
    void endDocument();
    void ignorableWhitespace(char[] arg0, int arg1, int arg2);
    void processingInstruction(java.lang.String arg0, java.lang.String arg1);
    void setDocumentLocator(Locator arg0);
  }
}
