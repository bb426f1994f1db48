using System;
using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.xpath {
  /// <summary>
  /// Java interface org.w3c.dom.xpath.XPathNSResolver; XPathNSResolverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XPathNSResolver {
    java.lang.String lookupNamespaceURI(java.lang.String arg0);
  }
}
