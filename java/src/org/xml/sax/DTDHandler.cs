using java.lang;

namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.DTDHandler; DTDHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DTDHandler {
    void notationDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void unparsedEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3);
  }
}
