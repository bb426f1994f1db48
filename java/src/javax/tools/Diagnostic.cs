using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace javax.tools {
  /// <summary>
  /// Java interface javax.tools.Diagnostic; DiagnosticJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Diagnostic {
    String getMessage(java.util.Locale arg0);
    long getLineNumber();
    Object getSource();
    long getPosition();
    long getColumnNumber();
    String getCode();
    Diagnostic_Kind getKind();
    long getEndPosition();
    long getStartPosition();
  }
}
