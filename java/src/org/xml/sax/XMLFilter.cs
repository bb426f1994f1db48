/*
 * Declares a SAX2 reader that sits over a parent reader, passing parse requests up and events back
 * down. It extends XMLReader, restates its members, and adds getParent and setParent to link the
 * chain.
 */
using Caffeine.Jni;

namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.XMLFilter; XMLFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLFilter : global::org.xml.sax.XMLReader {
    XMLReader getParent();
    void setParent(XMLReader arg0);
    void setProperty(java.lang.String arg0, java.lang.Object arg1);
    java.lang.Object getProperty(java.lang.String arg0);
    void parse(java.lang.String arg0);
    void parse(InputSource arg0);
    ContentHandler getContentHandler();
    void setContentHandler(ContentHandler arg0);
    DTDHandler getDTDHandler();
    EntityResolver getEntityResolver();
    ErrorHandler getErrorHandler();
    void setDTDHandler(DTDHandler arg0);
    void setEntityResolver(EntityResolver arg0);
    void setErrorHandler(ErrorHandler arg0);
    /// <summary>
    /// Features and properties are named by URI strings.
    /// </summary>
    void setFeature(java.lang.String arg0, bool arg1);
    bool getFeature(java.lang.String arg0);
  }
}
