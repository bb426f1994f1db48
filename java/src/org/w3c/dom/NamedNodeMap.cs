using System;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.NamedNodeMap; NamedNodeMapJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NamedNodeMap {
    int getLength();
    Node item(int arg0);
    Node getNamedItemNS(java.lang.String arg0, java.lang.String arg1);
    Node removeNamedItem(java.lang.String arg0);
    Node removeNamedItemNS(java.lang.String arg0, java.lang.String arg1);
    Node setNamedItem(Node arg0);
    Node setNamedItemNS(Node arg0);
    Node getNamedItem(java.lang.String arg0);
  }
}
