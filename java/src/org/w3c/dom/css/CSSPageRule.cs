/*
 * Wraps a Java CSSPageRule object for C# code through JNI. The interface adds style and selector
 * access on top of CSSRule. The wrapper implements both its own three members and the four it
 * inherits from CSSRule, and all seven are looked up against the CSSPageRule class in the static
 * constructor. Each public method forwards to its cached JMethod with this object as the receiver.
 * Primitives are returned directly, and object results are wrapped in the matching JNIImpl class.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    /// <summary>
    /// Java class <c>org.w3c.dom.css.CSSPageRule</c>.
    /// </summary>
    public interface CSSPageRule : CSSRule
    {

        CSSStyleDeclaration getStyle();

        java.lang.String getSelectorText();

        void setSelectorText(java.lang.String arg0);
    }


    /// <summary>
    /// JNI wrapper for Java class <c>org.w3c.dom.css.CSSPageRule</c>.
    /// </summary>
    public sealed class CSSPageRuleJNIImpl : java.lang.Object, CSSPageRule
    {
        private static readonly JClass clazz;
        private static readonly JMethod getStyle_mid0;
        private static readonly JMethod getSelectorText_mid1;
        private static readonly JMethod setSelectorText_mid2;
        /// <summary>
        /// These four handles back the members that CSSPageRule inherits from CSSRule. The wrapper
        /// has no base class carrying them, so it resolves them itself.
        /// </summary>
        private static readonly JMethod getType_mid3;
        private static readonly JMethod getCssText_mid4;
        private static readonly JMethod getParentRule_mid5;
        private static readonly JMethod getParentStyleSheet_mid6;
        private static readonly JMethod setCssText_mid7;

        static CSSPageRuleJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/css/CSSPageRule");
            getStyle_mid0 = clazz.GetMethod("getStyle", "()Lorg/w3c/dom/css/CSSStyleDeclaration;");
            getSelectorText_mid1 = clazz.GetMethod("getSelectorText", "()Ljava/lang/String;");
            setSelectorText_mid2 = clazz.GetMethod("setSelectorText", "(Ljava/lang/String;)V");
            // "()S" is a Java short, so getType returns a C# short rather than an int.
            getType_mid3 = clazz.GetMethod("getType", "()S");
            getCssText_mid4 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
            getParentRule_mid5 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
            getParentStyleSheet_mid6 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
            setCssText_mid7 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
        }

        /// <summary>Creates a wrapper from an existing JNI object.</summary>
        public CSSPageRuleJNIImpl(JObject other) : base(other) { }

        /// <summary>Java class object for this wrapper.</summary>
        public new static JClass JClass { get { return clazz; } }

        public org.w3c.dom.css.CSSStyleDeclaration getStyle()
        {
            // The style declaration comes back as a fresh CSSStyleDeclarationJNIImpl on every
            // call.
            var ret_val = new org.w3c.dom.css.CSSStyleDeclarationJNIImpl(getStyle_mid0.CallObject(this));
            return ret_val;
        }

        public java.lang.String getSelectorText()
        {
            var ret_val = new java.lang.String(getSelectorText_mid1.CallObject(this));
            return ret_val;
        }

        /// <summary>
        /// The C# string wrapper is passed straight to Java as the only argument, matching the
        /// "(Ljava/lang/String;)V" descriptor with no result.
        /// </summary>
        public void setSelectorText(java.lang.String arg0)
        {
            setSelectorText_mid2.CallVoid(this, arg0);
        }

        public short getType()
        {
            short ret_val = getType_mid3.CallShort(this);
            return ret_val;
        }

        public java.lang.String getCssText()
        {
            var ret_val = new java.lang.String(getCssText_mid4.CallObject(this));
            return ret_val;
        }

        /// <summary>
        /// The parent rule is wrapped in the general CSSRuleJNIImpl, so callers see only CSSRule
        /// members even if the Java object is a more specific rule.
        /// </summary>
        public org.w3c.dom.css.CSSRule getParentRule()
        {
            var ret_val = new org.w3c.dom.css.CSSRuleJNIImpl(getParentRule_mid5.CallObject(this));
            return ret_val;
        }

        public org.w3c.dom.css.CSSStyleSheet getParentStyleSheet()
        {
            // The sheet is wrapped in CSSStyleSheetJNIImpl, which gives style-sheet access rather
            // than rule access.
            var ret_val = new org.w3c.dom.css.CSSStyleSheetJNIImpl(getParentStyleSheet_mid6.CallObject(this));
            return ret_val;
        }

        public void setCssText(java.lang.String arg0)
        {
            setCssText_mid7.CallVoid(this, arg0);
        }
    }
}
