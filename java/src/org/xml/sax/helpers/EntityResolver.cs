using Caffeine.Jni;

namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.EntityResolver; EntityResolverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EntityResolver {
    org.xml.sax.InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1);
  }
}
