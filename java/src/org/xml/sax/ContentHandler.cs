/*
 * Declares the SAX2 callbacks a parser makes for content in document order: startDocument first,
 * endDocument last, and startElement/endElement pairs nested as the markup is.
 */
using System;
using Caffeine.Jni;

namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.ContentHandler; ContentHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ContentHandler {
    void endElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void startElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, Attributes arg3);
    /// <summary>
    /// The text is arg0 from index arg1 for arg2 characters, and one run of text may arrive in
    /// several calls.
    /// </summary>
    void characters(char[] arg0, int arg1, int arg2);
    void startDocument();
    void endDocument();
    void endPrefixMapping(java.lang.String arg0);
    void ignorableWhitespace(char[] arg0, int arg1, int arg2);
    void processingInstruction(java.lang.String arg0, java.lang.String arg1);
    void setDocumentLocator(Locator arg0);
    void skippedEntity(java.lang.String arg0);
    void startPrefixMapping(java.lang.String arg0, java.lang.String arg1);
  }
}
