namespace javax.xml.nameSpace {
  using IteratorJNIImpl = java.util.IteratorJNIImpl;
  /// <summary>
  /// Java interface javax.xml.namespace.NamespaceContext; NamespaceContextJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NamespaceContext {
    java.lang.String getNamespaceURI(java.lang.String arg0);
    java.lang.String getPrefix(java.lang.String arg0);
    java.util.Iterator getPrefixes(java.lang.String arg0);
  }
}
