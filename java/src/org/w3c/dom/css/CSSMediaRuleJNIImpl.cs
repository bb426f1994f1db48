/*
 * Forwards calls on a Java CSS media rule through JNI. Its static constructor resolves the
 * CSSMediaRule interface once and caches a handle per method, including those the class also
 * implements for CSSRule, all looked up on the same class object. Each method calls its handle on
 * the wrapped object; primitive results return as they are and object results come back in new
 * wrapper instances. This class keeps no copy of the rule list, so insertRule, deleteRule and
 * getCssRules each reach the Java object directly.
 */
namespace org.w3c.dom.css {
    using System;
    using Caffeine.Jni;

    public sealed class CSSMediaRuleJNIImpl : java.lang.Object, CSSMediaRule, CSSRule {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getMedia_mid0;
        private static readonly Caffeine.Jni.JMethod deleteRule_mid1;
        private static readonly Caffeine.Jni.JMethod getCssRules_mid2;
        private static readonly Caffeine.Jni.JMethod insertRule_mid3;
        private static readonly Caffeine.Jni.JMethod getType_mid4;
        private static readonly Caffeine.Jni.JMethod getCssText_mid5;
        private static readonly Caffeine.Jni.JMethod getParentRule_mid6;
        private static readonly Caffeine.Jni.JMethod getParentStyleSheet_mid7;
        private static readonly Caffeine.Jni.JMethod setCssText_mid8;

        static CSSMediaRuleJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/css/CSSMediaRule");
            getMedia_mid0 = clazz.GetMethod("getMedia", "()Lorg/w3c/dom/stylesheets/MediaList;");
            deleteRule_mid1 = clazz.GetMethod("deleteRule", "(I)V");
            getCssRules_mid2 = clazz.GetMethod("getCssRules", "()Lorg/w3c/dom/css/CSSRuleList;");
            // "(Ljava/lang/String;I)I" takes the rule text and an int index and returns an int,
            // which matches CallInt with the arguments in that order.
            insertRule_mid3 = clazz.GetMethod("insertRule", "(Ljava/lang/String;I)I");
            // "()S" is a Java short, so getType uses CallShort and returns a C# short.
            getType_mid4 = clazz.GetMethod("getType", "()S");
            getCssText_mid5 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
            getParentRule_mid6 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
            getParentStyleSheet_mid7 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
            setCssText_mid8 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
        }

        public CSSMediaRuleJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public org.w3c.dom.stylesheets.MediaList getMedia() {
            org.w3c.dom.stylesheets.MediaListJNIImpl _result = new org.w3c.dom.stylesheets.MediaListJNIImpl(getMedia_mid0.CallObject(this));
            return _result;
        }

        public void deleteRule(int arg0) {
            deleteRule_mid1.CallVoid(this, new object[] {arg0});
        }

        public CSSRuleList getCssRules() {
            CSSRuleListJNIImpl _result = new CSSRuleListJNIImpl(getCssRules_mid2.CallObject(this));
            return _result;
        }

        public int insertRule(java.lang.String arg0, int arg1) {
            // Arguments are packed as {arg0, arg1}; swapping them would no longer match the cached
            // descriptor's String-then-int order.
            int _result = insertRule_mid3.CallInt(this, new object[] {arg0, arg1});
            return _result;
        }

        public short getType() {
            short _result = getType_mid4.CallShort(this);
            return _result;
        }

        public java.lang.String getCssText() {
            java.lang.String _result = new java.lang.String(getCssText_mid5.CallObject(this));
            return _result;
        }

        public CSSRule getParentRule() {
            // The parent rule comes back as a CSSRuleJNIImpl, the general rule wrapper, and not as
            // this media-rule type.
            CSSRuleJNIImpl _result = new CSSRuleJNIImpl(getParentRule_mid6.CallObject(this));
            return _result;
        }

        public CSSStyleSheet getParentStyleSheet() {
            CSSStyleSheetJNIImpl _result = new CSSStyleSheetJNIImpl(getParentStyleSheet_mid7.CallObject(this));
            return _result;
        }

        public void setCssText(java.lang.String arg0) {
            setCssText_mid8.CallVoid(this, new object[] {arg0});
        }
    }
}
