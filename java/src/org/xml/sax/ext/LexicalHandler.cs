using System;
using java.lang;
using Caffeine.Jni;

namespace org.xml.sax.ext {
  /// <summary>
  /// Java interface org.xml.sax.ext.LexicalHandler; LexicalHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LexicalHandler {
    void comment(char[] arg0, int arg1, int arg2);
    void endCDATA();
    void endDTD();
    void endEntity(java.lang.String arg0);
    void startCDATA();
    void startDTD(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void startEntity(java.lang.String arg0);
  }
}
