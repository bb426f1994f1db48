/*
 * Declares the SAX2 extension of Attributes that also tells, for each attribute, whether a DTD
 * declared it and whether it was written in the document rather than filled in from a default. It
 * restates the Attributes members.
 */
namespace org.xml.sax.ext {
  using Caffeine;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.xml.sax.ext.Attributes2; Attributes2JNIImpl wraps objects that implement it.
  /// </summary>
  public interface Attributes2 : global::org.xml.sax.Attributes {
    /// <summary>
    /// isSpecified and isDeclared take the same three key forms as Attributes: namespace URI plus
    /// local name, qualified name, or zero-based index.
    /// </summary>
    bool isSpecified(java.lang.String arg0, java.lang.String arg1);
    bool isSpecified(java.lang.String arg0);
    bool isSpecified(int arg0);
    bool isDeclared(int arg0);
    bool isDeclared(java.lang.String arg0, java.lang.String arg1);
    bool isDeclared(java.lang.String arg0);
    int getLength();
    java.lang.String getValue(int arg0);
    java.lang.String getValue(java.lang.String arg0);
    java.lang.String getValue(java.lang.String arg0, java.lang.String arg1);
    java.lang.String getType(java.lang.String arg0);
    java.lang.String getType(java.lang.String arg0, java.lang.String arg1);
    java.lang.String getType(int arg0);
    int getIndex(java.lang.String arg0, java.lang.String arg1);
    int getIndex(java.lang.String arg0);
    java.lang.String getQName(int arg0);
    java.lang.String getLocalName(int arg0);
    java.lang.String getURI(int arg0);
  }
}
