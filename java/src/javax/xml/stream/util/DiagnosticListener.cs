namespace javax.tools {
  /// <summary>
  /// Java interface javax.tools.DiagnosticListener; DiagnosticListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DiagnosticListener {
    void report(global::javax.tools.Diagnostic arg0);
  }
}
