using Caffeine.Jni;
using System;

namespace org.w3c.dom.traversal {
  /// <summary>
  /// Java interface org.w3c.dom.traversal.NodeIterator; NodeIteratorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NodeIterator {
    void detach();
    NodeFilter getFilter();
    Node getRoot();
    bool getExpandEntityReferences();
    int getWhatToShow();
    Node nextNode();
    Node previousNode();
  }
}
