/*
 * Creates DOM documents and document types and answers feature queries; a DocumentType made by
 * createDocumentType can be passed as the third argument of createDocument, which then becomes its
 * owner document.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.DOMImplementation; DOMImplementationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMImplementation {
    org.w3c.dom.Document createDocument(java.lang.String arg0, java.lang.String arg1, org.w3c.dom.DocumentType arg2);
    org.w3c.dom.DocumentType createDocumentType(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    bool hasFeature(java.lang.String arg0, java.lang.String arg1);
    java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1);
  }
}
