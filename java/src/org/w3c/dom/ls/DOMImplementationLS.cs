using System;
using Caffeine.Jni;
using org.w3c.dom;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.DOMImplementationLS; DOMImplementationLSJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMImplementationLS {
    LSSerializer createLSSerializer();
    LSInput createLSInput();
    LSOutput createLSOutput();
    LSParser createLSParser(short arg0, global::java.lang.String arg1);
  }
}
