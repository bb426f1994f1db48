namespace org.w3c.dom.traversal {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.traversal.TreeWalker; TreeWalkerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TreeWalker {
    NodeFilter getFilter();
    Node getRoot();
    Node firstChild();
    Node lastChild();
    Node nextSibling();
    Node previousSibling();
    bool getExpandEntityReferences();
    int getWhatToShow();
    Node nextNode();
    Node previousNode();
    Node getCurrentNode();
    void setCurrentNode(Node arg0);
    Node parentNode();
  }
}
