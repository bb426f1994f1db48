using System;
using Caffeine;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;

namespace org.w3c.dom.xpath {
  /// <summary>
  /// Java interface org.w3c.dom.xpath.XPathResult; XPathResultJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XPathResult {
    java.lang.String getStringValue();
    bool getBooleanValue();
    bool getInvalidIteratorState();
    double getNumberValue();
    short getResultType();
    org.w3c.dom.Node getSingleNodeValue();
    int getSnapshotLength();
    org.w3c.dom.Node iterateNext();
    org.w3c.dom.Node snapshotItem(int arg0);
  }
}
