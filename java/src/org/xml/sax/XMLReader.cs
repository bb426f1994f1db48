/*
 * Declares the SAX2 parser contract: callers register content, DTD, entity and error handlers and
 * set features and properties, then call parse, which reports the document through those handlers.
 */
namespace org.xml.sax {
  using System;
  /// <summary>
  /// Java interface org.xml.sax.XMLReader; XMLReaderJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLReader {
    void setProperty(java.lang.String arg0, java.lang.Object arg1);
    java.lang.Object getProperty(java.lang.String arg0);
    /// <summary>
    /// The string overload parses from a system identifier, and the InputSource overload parses
    /// from a prepared source.
    /// </summary>
    void parse(java.lang.String arg0);
    void parse(org.xml.sax.InputSource arg0);
    org.xml.sax.ContentHandler getContentHandler();
    void setContentHandler(org.xml.sax.ContentHandler arg0);
    org.xml.sax.DTDHandler getDTDHandler();
    org.xml.sax.EntityResolver getEntityResolver();
    org.xml.sax.ErrorHandler getErrorHandler();
    void setDTDHandler(org.xml.sax.DTDHandler arg0);
    void setEntityResolver(org.xml.sax.EntityResolver arg0);
    void setErrorHandler(org.xml.sax.ErrorHandler arg0);
    void setFeature(java.lang.String arg0, bool arg1);
    bool getFeature(java.lang.String arg0);
  }
}
