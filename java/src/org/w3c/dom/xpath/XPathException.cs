/*
 * Wraps the Java XPath exception, which has one constructor taking a short error code and a
 * message. The static constructor resolves just that handle.
 */
using System;

using Caffeine.Jni;

namespace org.w3c.dom.xpath {
  public class XPathException : java.lang.RuntimeException {
    static XPathException() {
      clazz = JClass.ForName("org/w3c/dom/xpath/XPathException");
      ctor0 = clazz.GetConstructor("(SLjava/lang/String;)V");
    }

    public XPathException(short arg0, java.lang.String arg1) : base(ctor0, arg0, arg1) {
    }

    protected XPathException(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public XPathException(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    /// <summary>
    /// These codes are passed as the first constructor argument; for example, TYPE_ERR gives 2.
    /// </summary>
    public static readonly short INVALID_EXPRESSION_ERR = 1;
    public static readonly short TYPE_ERR = 2;

    private static readonly JClass clazz;

    private static readonly JConstructor ctor0;
  }
}
