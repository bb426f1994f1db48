/*
 * Forwards calls on a Java CSSStyleRule to the Java side through JNI. The static constructor
 * resolves the type and eight method handles once, and each method then calls its handle with this
 * as the target. Object results are wrapped in new JNI wrapper objects of the declared interface,
 * so the style declaration, parent rule and parent sheet can each be used in turn.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    public unsafe sealed class CSSStyleRuleJNIImpl : java.lang.Object, CSSStyleRule
    {
        private readonly static JClass clazz;
        private readonly static JMethod getStyle_mid0, getSelectorText_mid1, setSelectorText_mid2, getType_mid3, getCssText_mid4, getParentRule_mid5, getParentStyleSheet_mid6, setCssText_mid7;

        static CSSStyleRuleJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/css/CSSStyleRule");
            getStyle_mid0 = clazz.GetMethod("getStyle", "()Lorg/w3c/dom/css/CSSStyleDeclaration;");
            getSelectorText_mid1 = clazz.GetMethod("getSelectorText", "()Ljava/lang/String;");
            setSelectorText_mid2 = clazz.GetMethod("setSelectorText", "(Ljava/lang/String;)V");
            getType_mid3 = clazz.GetMethod("getType", "()S");
            getCssText_mid4 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
            getParentRule_mid5 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
            getParentStyleSheet_mid6 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
            setCssText_mid7 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
        }

        public CSSStyleRuleJNIImpl(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public CSSStyleDeclaration getStyle()
        {
            // Each call wraps a fresh CSSStyleDeclarationJNIImpl, so two calls give two distinct
            // C# objects.
            return new CSSStyleDeclarationJNIImpl(getStyle_mid0.CallObject(this));
        }

        public java.lang.String getSelectorText()
        {
            return new java.lang.String(getSelectorText_mid1.CallObject(this));
        }

        public void setSelectorText(java.lang.String arg0)
        {
            setSelectorText_mid2.CallVoid(this, arg0);
        }

        /// <summary>
        /// Returns the raw short rule-type code from Java, read through a descriptor that ends in
        /// S.
        /// </summary>
        public short getType()
        {
            return getType_mid3.CallShort(this);
        }

        public java.lang.String getCssText()
        {
            return new java.lang.String(getCssText_mid4.CallObject(this));
        }

        public CSSRule getParentRule()
        {
            // The result is always wrapped as the general CSSRuleJNIImpl, so even a parent that is
            // a style rule must be wrapped again as CSSStyleRuleJNIImpl to reach the style-rule
            // methods.
            return new CSSRuleJNIImpl(getParentRule_mid5.CallObject(this));
        }

        public CSSStyleSheet getParentStyleSheet()
        {
            return new CSSStyleSheetJNIImpl(getParentStyleSheet_mid6.CallObject(this));
        }

        public void setCssText(java.lang.String arg0)
        {
            setCssText_mid7.CallVoid(this, arg0);
        }
    }
}
