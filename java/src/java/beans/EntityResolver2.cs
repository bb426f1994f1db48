namespace org.xml.sax.ext {
  /// <summary>
  /// Java interface org.xml.sax.ext.EntityResolver2; EntityResolver2JNIImpl wraps objects that implement it.
  /// </summary>
  public interface EntityResolver2 : global::org.xml.sax.EntityResolver {
    InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3);
    InputSource getExternalSubset(java.lang.String arg0, java.lang.String arg1);
    InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1);
  }
}
