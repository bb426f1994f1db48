using System;
using Caffeine;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;

namespace org.w3c.dom.xpath {
  /// <summary>
  /// Java interface org.w3c.dom.xpath.XPathExpression; XPathExpressionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XPathExpression {
    java.lang.Object evaluate(org.w3c.dom.Node arg0, short arg1, java.lang.Object arg2);
  }
}
