using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.NodeList; NodeListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NodeList {
    int getLength();
    Node item(int arg0);
  }
}
