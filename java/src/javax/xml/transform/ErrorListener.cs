namespace javax.xml.transform {
  /// <summary>
  /// Java interface javax.xml.transform.ErrorListener; ErrorListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ErrorListener {
    void error(TransformerException arg0);
    void warning(TransformerException arg0);
    void fatalError(TransformerException arg0);
  }
}
