using Caffeine.Jni;
using System;

namespace org.w3c.dom.traversal {
  /// <summary>
  /// Java interface org.w3c.dom.traversal.DocumentTraversal; DocumentTraversalJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentTraversal {
    NodeIterator createNodeIterator(Node arg0, int arg1, NodeFilter arg2, bool arg3);
    TreeWalker createTreeWalker(Node arg0, int arg1, NodeFilter arg2, bool arg3);
  }
}
