/*
 * Wraps a Java CSSFontFaceRule object and forwards each CSSFontFaceRule and CSSRule member to it.
 * It does so through method handles resolved once, in the static constructor, from the Java
 * CSSFontFaceRule type. Reference-returning getters wrap the result in a C# wrapper class, getType
 * returns a primitive directly, and setCssText forwards its string.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    public sealed class CSSFontFaceRuleJNIImpl : java.lang.Object, CSSFontFaceRule, CSSRule
    {
        private static readonly JClass clazz;

        private static readonly JMethod getStyle_mid0;
        private static readonly JMethod getType_mid1;
        private static readonly JMethod getCssText_mid2;
        private static readonly JMethod getParentRule_mid3;
        private static readonly JMethod getParentStyleSheet_mid4;
        private static readonly JMethod setCssText_mid5;


/// Copy constructor. Calls the copy constructor of the base type.
public CSSFontFaceRuleJNIImpl(JObject other) : base(other){}

        /// The Java type the class represents.
        public static JClass JClass {
            get { return clazz; }
        }

        static CSSFontFaceRuleJNIImpl() {
            // All six handles, including the CSSRule members, come from this one Java type, so a
            // single class handle serves both implemented interfaces.
            clazz = JClass.ForName("org/w3c/dom/css/CSSFontFaceRule");

		getStyle_mid0 = clazz.GetMethod("getStyle", "()Lorg/w3c/dom/css/CSSStyleDeclaration;");
		getType_mid1 = clazz.GetMethod("getType", "()S");
		getCssText_mid2 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
		getParentRule_mid3 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
		getParentStyleSheet_mid4 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
		setCssText_mid5 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");

        }

		/// Calls the Java method.
		public CSSStyleDeclaration getStyle() {
			CSSStyleDeclarationJNIImpl result = new CSSStyleDeclarationJNIImpl(
				getStyle_mid0.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public Int16 getType() {
			// The S descriptor is a Java short, returned through CallShort as an Int16 rule type
			// code with no wrapper.
			Int16 result = 
				getType_mid1.CallShort(this);
			return result;
		}

		/// Calls the Java method.
		public java.lang.String getCssText() {
			java.lang.String result = new java.lang.String(
				getCssText_mid2.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public CSSRule getParentRule() {
			// The parent is always wrapped as a general CSSRuleJNIImpl, whatever kind of rule the
			// Java object is.
			CSSRuleJNIImpl result = new CSSRuleJNIImpl(
				getParentRule_mid3.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public CSSStyleSheet getParentStyleSheet() {
			CSSStyleSheetJNIImpl result = new CSSStyleSheetJNIImpl(
				getParentStyleSheet_mid4.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public void setCssText(java.lang.String arg0) {
				setCssText_mid5.CallVoid(this, arg0);
		}

    }
}
