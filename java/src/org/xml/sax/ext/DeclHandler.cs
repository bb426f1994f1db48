/*
 * Declares SAX2 callbacks for DTD declarations: element content models, attribute definitions, and
 * internal and external entities.
 */
namespace org.xml.sax.ext {
  using Caffeine;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.xml.sax.ext.DeclHandler; DeclHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DeclHandler {
    /// <summary>
    /// The arguments are element name, attribute name, type, default mode and default value.
    /// </summary>
    void attributeDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4);
    void elementDecl(java.lang.String arg0, java.lang.String arg1);
    void externalEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void internalEntityDecl(java.lang.String arg0, java.lang.String arg1);
  }
}
