using System;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.DOMStringList; DOMStringListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMStringList {
    int getLength();
    bool contains(java.lang.String arg0);
    java.lang.String item(int arg0);
  }
}
