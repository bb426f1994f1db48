using System;
using Caffeine.Jni;

namespace javax.xml.transform.dom {
  /// <summary>
  /// Java interface javax.xml.transform.dom.DOMLocator; DOMLocatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMLocator : global::javax.xml.transform.SourceLocator {
    org.w3c.dom.Node getOriginatingNode();
    int getLineNumber();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    int getColumnNumber();
  }
}
