/*
 * Declares the C# view of a Java load-and-save input source reached through JNI, with getter and
 * setter pairs for several alternative data sources. Under DOM load-and-save rules, a parser uses
 * the first source that is set, checking them in this order: character stream, byte stream, string
 * data, system id, public id.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSInput; LSInputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSInput {
    java.lang.String getEncoding();
    java.io.InputStream getByteStream();
    java.io.Reader getCharacterStream();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    void setByteStream(java.io.InputStream arg0);
    void setCharacterStream(java.io.Reader arg0);
    void setEncoding(java.lang.String arg0);
    void setPublicId(java.lang.String arg0);
    void setSystemId(java.lang.String arg0);
    java.lang.String getBaseURI();
    bool getCertifiedText();
    java.lang.String getStringData();
    void setBaseURI(java.lang.String arg0);
    void setCertifiedText(bool arg0);
    void setStringData(java.lang.String arg0);
  }
}
