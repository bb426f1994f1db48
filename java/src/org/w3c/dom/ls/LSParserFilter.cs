using System;
using org.w3c.dom;
using java.lang;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSParserFilter; LSParserFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSParserFilter {
    short startElement(Element arg0);
    int getWhatToShow();
    short acceptNode(Node arg0);
  }
}
