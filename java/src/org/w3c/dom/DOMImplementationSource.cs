namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.DOMImplementationSource; DOMImplementationSourceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMImplementationSource {
    DOMImplementation getDOMImplementation(java.lang.String arg0);
    DOMImplementationList getDOMImplementationList(java.lang.String arg0);
  }
}
