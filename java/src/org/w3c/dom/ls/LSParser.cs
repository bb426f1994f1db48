using System;
using org.w3c.dom;
using java.lang;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSParser; LSParserJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSParser {
    Document parse(LSInput arg0);
    void abort();
    LSParserFilter getFilter();
    void setFilter(LSParserFilter arg0);
    DOMConfiguration getDomConfig();
    bool getAsync();
    bool getBusy();
    Document parseURI(java.lang.String arg0);
    Node parseWithContext(LSInput arg0, Node arg1, short arg2);
  }
}
