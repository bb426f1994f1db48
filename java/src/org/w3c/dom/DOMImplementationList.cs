using System;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.DOMImplementationList; DOMImplementationListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMImplementationList {
    int getLength();
    DOMImplementation item(int arg0);
  }
}
