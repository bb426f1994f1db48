/*
 * Declares the SAX2 view of one element's attributes, reachable by zero-based index or by name.
 * The one-string overloads take a qualified name and the two-string ones a namespace URI plus a
 * local name.
 */
using java.lang;
using Caffeine.Jni;

namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.Attributes; AttributesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Attributes {
    int getLength();
    java.lang.String getValue(int arg0);
    java.lang.String getValue(java.lang.String arg0);
    java.lang.String getValue(java.lang.String arg0, java.lang.String arg1);
    java.lang.String getType(java.lang.String arg0);
    java.lang.String getType(java.lang.String arg0, java.lang.String arg1);
    java.lang.String getType(int arg0);
    /// <summary>
    /// Returns -1 when no attribute matches.
    /// </summary>
    int getIndex(java.lang.String arg0, java.lang.String arg1);
    int getIndex(java.lang.String arg0);
    java.lang.String getQName(int arg0);
    java.lang.String getLocalName(int arg0);
    java.lang.String getURI(int arg0);
  }
}
