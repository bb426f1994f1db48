/*
 * Takes a source document as SAX events and feeds them to a transformer: the ContentHandler
 * methods carry elements and text, the LexicalHandler methods carry comments, CDATA and DTD
 * boundaries, and the DTDHandler methods carry notation and unparsed entity declarations.
 * setResult has to name the output target before startDocument arrives, and getTransformer exposes
 * the transformer so parameters and output properties can be set first.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.transform.sax {
  /// <summary>
  /// Java interface javax.xml.transform.sax.TransformerHandler; TransformerHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TransformerHandler : global::org.xml.sax.ContentHandler, global::org.xml.sax.ext.LexicalHandler, global::org.xml.sax.DTDHandler {
    java.lang.String getSystemId();
    void setSystemId(java.lang.String arg0);
    /// <summary>
    /// Must come before startDocument, since output starts flowing to this target as events arrive.
    /// </summary>
    void setResult(Result arg0);
    Transformer getTransformer();
    void endElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void startElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, org.xml.sax.Attributes arg3);
    /// <summary>
    /// Per SAX the text is arg2 characters of arg0 starting at index arg1; arg1 2 and arg2 3 mean
    /// indexes 2, 3 and 4 only, and the rest of the array must be ignored.
    /// </summary>
    void characters(char[] arg0, int arg1, int arg2);
    void startDocument();
    void endDocument();
    void endPrefixMapping(java.lang.String arg0);
    void ignorableWhitespace(char[] arg0, int arg1, int arg2);
    void processingInstruction(java.lang.String arg0, java.lang.String arg1);
    void setDocumentLocator(org.xml.sax.Locator arg0);
    void skippedEntity(java.lang.String arg0);
    void startPrefixMapping(java.lang.String arg0, java.lang.String arg1);
    void comment(char[] arg0, int arg1, int arg2);
    void endCDATA();
    void endDTD();
    void endEntity(java.lang.String arg0);
    void startCDATA();
    /// <summary>
    /// Takes the DTD name, public id and system id, in that order.
    /// </summary>
    void startDTD(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void startEntity(java.lang.String arg0);
    void notationDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void unparsedEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3);
  }
}
