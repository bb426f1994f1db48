/*
 * Declares the Java DOM implementation contract for HTML documents, adding an HTMLDocument factory
 * to the generic document and doctype factories it repeats.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.html {
  /// <summary>
  /// Java interface org.w3c.dom.html.HTMLDOMImplementation; HTMLDOMImplementationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface HTMLDOMImplementation : global::org.w3c.dom.DOMImplementation {
    /// <summary>
    /// Takes the title as java.lang.String and returns the HTML-specific HTMLDocument, not a plain
    /// Document.
    /// </summary>
    HTMLDocument createHTMLDocument(java.lang.String arg0);
    Document createDocument(java.lang.String arg0, java.lang.String arg1, DocumentType arg2);
    DocumentType createDocumentType(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    bool hasFeature(java.lang.String arg0, java.lang.String arg1);
    java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1);
  }
}
