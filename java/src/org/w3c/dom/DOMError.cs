using System;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.DOMError; DOMErrorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMError {
    DOMLocator getLocation();
    java.lang.String getMessage();
    java.lang.String getType();
    short getSeverity();
    java.lang.Object getRelatedData();
    java.lang.Object getRelatedException();
  }
}
