using Caffeine.Jni;

namespace org.w3c.dom.xpath {
  /// <summary>
  /// Java interface org.w3c.dom.xpath.XPathEvaluator; XPathEvaluatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XPathEvaluator {
    java.lang.Object evaluate(java.lang.String arg0, org.w3c.dom.Node arg1, org.w3c.dom.xpath.XPathNSResolver arg2, short arg3, java.lang.Object arg4);
    org.w3c.dom.xpath.XPathExpression createExpression(java.lang.String arg0, org.w3c.dom.xpath.XPathNSResolver arg1);
    org.w3c.dom.xpath.XPathNSResolver createNSResolver(org.w3c.dom.Node arg0);
  }
}
