using java.lang;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSSerializerFilter; LSSerializerFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSSerializerFilter : global::org.w3c.dom.traversal.NodeFilter {
    int getWhatToShow();
    short acceptNode(org.w3c.dom.Node arg0);
  }
}
