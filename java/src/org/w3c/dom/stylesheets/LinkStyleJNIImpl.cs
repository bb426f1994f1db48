/*
 * Proxies a Java object through the stylesheets LinkStyle interface; getSheet calls the interface
 * method through a handle resolved once and wraps the returned sheet in StyleSheetJNIImpl, the
 * proxy for the StyleSheet interface.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.stylesheets
{
	public sealed class LinkStyleJNIImpl : java.lang.Object, org.w3c.dom.stylesheets.LinkStyle
	{
		private static readonly JClass clazz;
		private static readonly JMethod getSheet_mid0;

		static LinkStyleJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/stylesheets/LinkStyle");
			getSheet_mid0 = clazz.GetMethod("getSheet", "()Lorg/w3c/dom/stylesheets/StyleSheet;");
		}

		public LinkStyleJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public StyleSheet getSheet()
		{
			StyleSheetJNIImpl ret = new StyleSheetJNIImpl(getSheet_mid0.CallObject(this));
			return ret;
		}
	}
}
