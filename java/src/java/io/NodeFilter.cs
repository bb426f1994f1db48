using System;
using java.lang;
using Caffeine.Jni;

namespace org.w3c.dom.traversal {
  /// <summary>
  /// Java interface org.w3c.dom.traversal.NodeFilter; NodeFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NodeFilter {
    short acceptNode(org.w3c.dom.Node arg0);
  }
}
