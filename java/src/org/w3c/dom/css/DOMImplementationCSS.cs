/*
 * Adds style-sheet creation to the DOM implementation factory; the other four members repeat
 * DOMImplementation with the same signatures.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.DOMImplementationCSS; DOMImplementationCSSJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMImplementationCSS : global::org.w3c.dom.DOMImplementation {
    /// <summary>
    /// Creates a sheet from a title (arg0) and a media string (arg1); the new sheet is not attached
    /// to any document node or owner rule.
    /// </summary>
    global::org.w3c.dom.css.CSSStyleSheet createCSSStyleSheet(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.Document createDocument(global::java.lang.String arg0, global::java.lang.String arg1, global::org.w3c.dom.DocumentType arg2);
    global::org.w3c.dom.DocumentType createDocumentType(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2);
    bool hasFeature(global::java.lang.String arg0, global::java.lang.String arg1);
    global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1);
  }
}
