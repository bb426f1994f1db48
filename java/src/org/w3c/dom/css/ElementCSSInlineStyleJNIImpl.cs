/*
 * Gives C# access to a Java element's inline CSS style through JNI. The Java interface and its
 * single getStyle handle are resolved once in the static constructor, and each result is wrapped
 * as CSSStyleDeclarationJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    public sealed class ElementCSSInlineStyleJNIImpl : java.lang.Object, ElementCSSInlineStyle
    {
        private static readonly JClass clazz;
        private static readonly JMethod getStyle_mid0;
        public ElementCSSInlineStyleJNIImpl(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        static ElementCSSInlineStyleJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/css/ElementCSSInlineStyle");
            getStyle_mid0 = clazz.GetMethod("getStyle", "()Lorg/w3c/dom/css/CSSStyleDeclaration;");
        }
        /// <summary>
        /// Each call asks Java again and returns a fresh wrapper.
        /// </summary>
        public global::org.w3c.dom.css.CSSStyleDeclaration getStyle()
        {
            var retVal = new global::org.w3c.dom.css.CSSStyleDeclarationJNIImpl(getStyle_mid0.CallObject(this, new object[0]));
            return retVal;
        }
    }
}
