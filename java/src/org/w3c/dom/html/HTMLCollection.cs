using System;
using Caffeine.Jni;
using org.w3c.dom;

namespace org.w3c.dom.html {
  /// <summary>
  /// Java interface org.w3c.dom.html.HTMLCollection; HTMLCollectionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface HTMLCollection {
    int getLength();
    Node item(int arg0);
    Node namedItem(java.lang.String arg0);
  }
}
