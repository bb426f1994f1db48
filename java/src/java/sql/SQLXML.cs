using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.SQLXML; SQLXMLJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SQLXML {
    java.lang.String getString();
    javax.xml.transform.Source getSource(java.lang.Class arg0);
    java.io.Reader getCharacterStream();
    java.io.Writer setCharacterStream();
    javax.xml.transform.Result setResult(java.lang.Class arg0);
    void free();
    java.io.InputStream getBinaryStream();
    java.io.OutputStream setBinaryStream();
    void setString(java.lang.String arg0);
  }
}
