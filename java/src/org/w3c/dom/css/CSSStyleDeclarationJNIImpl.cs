/*
 * Forwards Java CSSStyleDeclaration calls through JNI so that C# code can read and edit a style
 * declaration held on the Java side. The static constructor caches the interface class and ten
 * method handles once. Each method calls its handle on the wrapped object, packing any arguments
 * into an array in descriptor order. String results are wrapped in new java.lang.String objects,
 * getPropertyCSSValue and getParentRule results in new wrapper types, and getLength returns its
 * int directly. No state lives in this class, so every read reaches the Java object at call time.
 */
namespace org.w3c.dom.css {
    using System;
    using Caffeine.Jni;

    public sealed class CSSStyleDeclarationJNIImpl : java.lang.Object, CSSStyleDeclaration {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod setProperty_mid0;
        private static readonly Caffeine.Jni.JMethod getLength_mid1;
        private static readonly Caffeine.Jni.JMethod getPropertyValue_mid2;
        private static readonly Caffeine.Jni.JMethod item_mid3;
        private static readonly Caffeine.Jni.JMethod getCssText_mid4;
        private static readonly Caffeine.Jni.JMethod getParentRule_mid5;
        private static readonly Caffeine.Jni.JMethod setCssText_mid6;
        private static readonly Caffeine.Jni.JMethod getPropertyCSSValue_mid7;
        private static readonly Caffeine.Jni.JMethod getPropertyPriority_mid8;
        private static readonly Caffeine.Jni.JMethod removeProperty_mid9;

        static CSSStyleDeclarationJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/css/CSSStyleDeclaration");
            // Three String parameters and a void return; setProperty passes its own arguments in
            // that same order.
            setProperty_mid0 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            getLength_mid1 = clazz.GetMethod("getLength", "()I");
            getPropertyValue_mid2 = clazz.GetMethod("getPropertyValue", "(Ljava/lang/String;)Ljava/lang/String;");
            // item takes an int and returns a String; getLength supplies the int count that the
            // Java object reports.
            item_mid3 = clazz.GetMethod("item", "(I)Ljava/lang/String;");
            getCssText_mid4 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
            getParentRule_mid5 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
            setCssText_mid6 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
            getPropertyCSSValue_mid7 = clazz.GetMethod("getPropertyCSSValue", "(Ljava/lang/String;)Lorg/w3c/dom/css/CSSValue;");
            getPropertyPriority_mid8 = clazz.GetMethod("getPropertyPriority", "(Ljava/lang/String;)Ljava/lang/String;");
            removeProperty_mid9 = clazz.GetMethod("removeProperty", "(Ljava/lang/String;)Ljava/lang/String;");
        }

        public CSSStyleDeclarationJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public void setProperty(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            // arg0, arg1 and arg2 keep their positions in the array. All three are strings, so the
            // descriptor cannot tell them apart by type, and a swapped order would still reach
            // Java but with the values in the wrong places.
            setProperty_mid0.CallVoid(this, new object[] {arg0, arg1, arg2});
        }

        public int getLength() {
            int _result = getLength_mid1.CallInt(this);
            return _result;
        }

        public java.lang.String getPropertyValue(java.lang.String arg0) {
            java.lang.String _result = new java.lang.String(getPropertyValue_mid2.CallObject(this, new object[] {arg0}));
            return _result;
        }

        public java.lang.String item(int arg0) {
            java.lang.String _result = new java.lang.String(item_mid3.CallObject(this, new object[] {arg0}));
            return _result;
        }

        public java.lang.String getCssText() {
            java.lang.String _result = new java.lang.String(getCssText_mid4.CallObject(this));
            return _result;
        }

        public CSSRule getParentRule() {
            CSSRuleJNIImpl _result = new CSSRuleJNIImpl(getParentRule_mid5.CallObject(this));
            return _result;
        }

        public void setCssText(java.lang.String arg0) {
            setCssText_mid6.CallVoid(this, new object[] {arg0});
        }

        public CSSValue getPropertyCSSValue(java.lang.String arg0) {
            // The CSSValue reference is wrapped in a new CSSValueJNIImpl on each call.
            CSSValueJNIImpl _result = new CSSValueJNIImpl(getPropertyCSSValue_mid7.CallObject(this, new object[] {arg0}));
            return _result;
        }

        public java.lang.String getPropertyPriority(java.lang.String arg0) {
            java.lang.String _result = new java.lang.String(getPropertyPriority_mid8.CallObject(this, new object[] {arg0}));
            return _result;
        }

        public java.lang.String removeProperty(java.lang.String arg0) {
            // Forwards the removal and wraps the String that the Java method returns.
            java.lang.String _result = new java.lang.String(removeProperty_mid9.CallObject(this, new object[] {arg0}));
            return _result;
        }
    }
}
