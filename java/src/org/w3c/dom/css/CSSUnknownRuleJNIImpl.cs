/*
 * Wraps an existing Java object implementing org/w3c/dom/css/CSSUnknownRule, exposed both as that
 * interface and as CSSRule. Method handles are resolved on the interface class once in the static
 * constructor; each call forwards to Java and wraps object results in the matching JNIImpl proxy.
 * With no constructor of its own beyond the JObject one, an instance only comes from an existing
 * reference.
 */
namespace org.w3c.dom.css {
    using Caffeine.Jni;

    public sealed class CSSUnknownRuleJNIImpl : java.lang.Object, CSSUnknownRule, CSSRule {
        private static readonly JClass clazz;
        private static readonly JMethod getType_mid0;
        private static readonly JMethod getCssText_mid1;
        private static readonly JMethod getParentRule_mid2;
        private static readonly JMethod getParentStyleSheet_mid3;
        private static readonly JMethod setCssText_mid4;

        /// <summary>
        /// Gets the JNI type information for <see cref="CSSUnknownRuleJNIImpl"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public CSSUnknownRuleJNIImpl(JObject other) : base(other) { }

        public short getType() {
            // The descriptor ()S returns a Java short, read directly with CallShort, so no proxy
            // wrapping is needed.
            var __rtrn = getType_mid0.CallShort(this, new object[0]);
            return __rtrn;
        }

        public java.lang.String getCssText() {
            var __rtrn = new java.lang.String(getCssText_mid1.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Built as CSSRuleJNIImpl, the concrete proxy for the CSSRule return type.
        /// </summary>
        public CSSRule getParentRule() {
            var __rtrn = new org.w3c.dom.css.CSSRuleJNIImpl(getParentRule_mid2.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Wrapped in CSSStyleSheetJNIImpl, the concrete proxy for the CSSStyleSheet return type.
        /// </summary>
        public org.w3c.dom.css.CSSStyleSheet getParentStyleSheet() {
            var __rtrn = new org.w3c.dom.css.CSSStyleSheetJNIImpl(getParentStyleSheet_mid3.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Sends the text to Java in a one-element argument array; the new value is read back only
        /// through getCssText, since nothing is stored on the C# side.
        /// </summary>
        public void setCssText(java.lang.String arg0) {
            var args = new object[1];
            args[0] = arg0;
            setCssText_mid4.CallVoid(this, args);
        }

        static CSSUnknownRuleJNIImpl() {
            clazz = JClass.ForName(@"org/w3c/dom/css/CSSUnknownRule");
            getType_mid0 = clazz.GetMethod(@"getType", @"()S");
            getCssText_mid1 = clazz.GetMethod(@"getCssText", @"()Ljava/lang/String;");
            getParentRule_mid2 = clazz.GetMethod(@"getParentRule", @"()Lorg/w3c/dom/css/CSSRule;");
            getParentStyleSheet_mid3 = clazz.GetMethod(@"getParentStyleSheet", @"()Lorg/w3c/dom/css/CSSStyleSheet;");
            setCssText_mid4 = clazz.GetMethod(@"setCssText", @"(Ljava/lang/String;)V");
        }
    }
}
