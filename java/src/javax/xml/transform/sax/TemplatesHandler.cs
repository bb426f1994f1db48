/*
 * Lets a SAX parser build stylesheet templates: the parser drives the ContentHandler callbacks
 * with the stylesheet's events, and getTemplates yields the built Templates once those events are
 * complete, so the call order is setSystemId, then parsing from startDocument through endDocument,
 * then getTemplates.
 */
namespace javax.xml.transform.sax {
  /// <summary>
  /// Java interface javax.xml.transform.sax.TemplatesHandler; TemplatesHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TemplatesHandler : global::org.xml.sax.ContentHandler {
    global::java.lang.String getSystemId();
    /// <summary>
    /// Set before parsing starts so relative URIs inside the stylesheet resolve against this base.
    /// </summary>
    void setSystemId(global::java.lang.String arg0);
    /// <summary>
    /// Meant for use after endDocument, once every stylesheet event has passed through the
    /// callbacks.
    /// </summary>
    Templates getTemplates();
    void endElement(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2);
    void startElement(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::org.xml.sax.Attributes arg3);
    void characters(char[] arg0, int arg1, int arg2);
    void startDocument();
    void endDocument();
    void endPrefixMapping(global::java.lang.String arg0);
    void ignorableWhitespace(char[] arg0, int arg1, int arg2);
    void processingInstruction(global::java.lang.String arg0, global::java.lang.String arg1);
    void setDocumentLocator(global::org.xml.sax.Locator arg0);
    void skippedEntity(global::java.lang.String arg0);
    void startPrefixMapping(global::java.lang.String arg0, global::java.lang.String arg1);
  }
}
