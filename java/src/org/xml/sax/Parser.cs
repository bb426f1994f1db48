namespace org.xml.sax {
  using System;
  /// <summary>
  /// Java interface org.xml.sax.Parser; ParserJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Parser {
    void parse(java.lang.String arg0);
    void parse(org.xml.sax.InputSource arg0);
    void setLocale(java.util.Locale arg0);
    void setDTDHandler(org.xml.sax.DTDHandler arg0);
    void setEntityResolver(org.xml.sax.EntityResolver arg0);
    void setErrorHandler(org.xml.sax.ErrorHandler arg0);
    void setDocumentHandler(org.xml.sax.DocumentHandler arg0);
  }
}
