/*
 * Proxies a compiled XPath expression through JNI. evaluate passes a context node, a result type
 * code and an extra object to the Java method, and wraps whatever comes back as a plain
 * java.lang.Object.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;

namespace org.w3c.dom.xpath
{
	public sealed class XPathExpressionJNIImpl : java.lang.Object, org.w3c.dom.xpath.XPathExpression
	{
		private static readonly JClass clazz;
		private static readonly JMethod evaluate_mid0;

		static XPathExpressionJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/xpath/XPathExpression");
			// The "S" in the descriptor is a Java short, matching the C# short type-code
			// parameter; the last parameter and the result are untyped objects.
			evaluate_mid0 = clazz.GetMethod("evaluate", "(Lorg/w3c/dom/Node;SLjava/lang/Object;)Ljava/lang/Object;");
		}

		public XPathExpressionJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public java.lang.Object evaluate(org.w3c.dom.Node arg0, short arg1, java.lang.Object arg2)
		{
			java.lang.Object ret = new java.lang.Object(evaluate_mid0.CallObject(this, arg0, arg1, arg2));
			return ret;
		}
	}
}
