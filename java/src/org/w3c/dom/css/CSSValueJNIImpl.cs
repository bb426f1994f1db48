/*
 * Wraps a Java CSSValue so C# can read and set its CSS text and read its value type through JNI,
 * using handles looked up once in the static constructor.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom.css {
    public sealed class CSSValueJNIImpl : java.lang.Object, CSSValue {
        static readonly JClass clazz;
        public static readonly short CSS_INHERIT;
        public static readonly short CSS_PRIMITIVE_VALUE;
        public static readonly short CSS_VALUE_LIST;
        public static readonly short CSS_CUSTOM;
        static readonly JMethod getCssText_mid0;
        static readonly JMethod setCssText_mid1;
        static readonly JMethod getCssValueType_mid2;
        static CSSValueJNIImpl() {
            // These four codes are set here in C# rather than read from the Java class. Because
            // they are assigned in the static constructor, reading any of them also triggers the
            // Java class and method lookups below, and those lookups must succeed.
            CSS_INHERIT = 0;
            CSS_PRIMITIVE_VALUE = 1;
            CSS_VALUE_LIST = 2;
            CSS_CUSTOM = 3;
            clazz = JClass.ForName("org/w3c/dom/css/CSSValue");
            getCssText_mid0 = clazz.GetMethod("getCssText","()Ljava/lang/String;");
            setCssText_mid1 = clazz.GetMethod("setCssText","(Ljava/lang/String;)V");
            getCssValueType_mid2 = clazz.GetMethod("getCssValueType","()S");
        }
        public CSSValueJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public java.lang.String getCssText() {
            java.lang.String __return = new java.lang.String(getCssText_mid0.CallObject(this));
            return __return;
        }
        public void setCssText(java.lang.String arg0) {
            setCssText_mid1.CallVoid(this, arg0);
        }
        public short getCssValueType() {
            // The Java short comes back unchanged and can be compared with the four constants
            // above.
            short __return = getCssValueType_mid2.CallShort(this);
            return __return;
        }
    }
}
