/*
 * Proxies a Java XPath namespace resolver: lookupNamespaceURI passes a prefix string to the Java
 * method through a handle resolved once in the static constructor, and wraps the returned
 * reference as a managed string.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.xpath
{
	public sealed class XPathNSResolverJNIImpl : java.lang.Object, org.w3c.dom.xpath.XPathNSResolver
	{
		private static readonly JClass clazz;
		private static readonly JMethod lookupNamespaceURI_mid0;

		static XPathNSResolverJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/xpath/XPathNSResolver");
			lookupNamespaceURI_mid0 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
		}

		public XPathNSResolverJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			java.lang.String ret = new java.lang.String(lookupNamespaceURI_mid0.CallObject(this, arg0));
			return ret;
		}
	}
}
