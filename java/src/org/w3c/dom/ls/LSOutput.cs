/*
 * Declares the C# view of a Java output destination reached through JNI. It offers getter and
 * setter pairs for a byte stream, a character stream, a system id and an encoding, with every type
 * written with a global:: prefix.
 */
using System;
using Caffeine.Jni;
using org.w3c.dom;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSOutput; LSOutputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSOutput {
    global::java.lang.String getEncoding();
    global::java.io.OutputStream getByteStream();
    global::java.io.Writer getCharacterStream();
    global::java.lang.String getSystemId();
    void setByteStream(global::java.io.OutputStream arg0);
    void setCharacterStream(global::java.io.Writer arg0);
    void setEncoding(global::java.lang.String arg0);
    void setSystemId(global::java.lang.String arg0);
  }
}
