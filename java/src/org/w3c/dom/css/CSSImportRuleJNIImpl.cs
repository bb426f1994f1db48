/*
 * Wraps a Java object that implements the CSS import rule interface so .NET code can call its
 * methods through JNI. The static constructor looks up the Java class and each method ID once, by
 * name and signature. Every instance method then calls its cached ID on the wrapped object. Object
 * results are wrapped in the matching JNIImpl or String type; the short result is returned as is,
 * and the setter returns nothing.
 */
namespace org.w3c.dom.css {

    /// <summary>
    /// Native JNI implementation for <see cref="global::org.w3c.dom.css.CSSImportRule"/>.
    /// </summary>
    public sealed class CSSImportRuleJNIImpl : global::java.lang.Object, CSSImportRule {

        /// <summary>
        /// Class handle, also returned by the static JClass property; every method ID below is
        /// looked up from it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getStyleSheet_mid0;
        private static readonly Caffeine.Jni.JMethod getMedia_mid1;
        private static readonly Caffeine.Jni.JMethod getHref_mid2;
        private static readonly Caffeine.Jni.JMethod getType_mid3;
        private static readonly Caffeine.Jni.JMethod getCssText_mid4;
        private static readonly Caffeine.Jni.JMethod getParentRule_mid5;
        private static readonly Caffeine.Jni.JMethod getParentStyleSheet_mid6;
        private static readonly Caffeine.Jni.JMethod setCssText_mid7;

        /// <summary>
        /// Runs once per process before first use; clazz must be assigned before the GetMethod
        /// calls, so the ForName line has to stay first.
        /// </summary>
        static CSSImportRuleJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/css/CSSImportRule");
            getStyleSheet_mid0 = clazz.GetMethod("getStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
            getMedia_mid1 = clazz.GetMethod("getMedia", "()Lorg/w3c/dom/stylesheets/MediaList;");
            getHref_mid2 = clazz.GetMethod("getHref", "()Ljava/lang/String;");
            // The descriptor "()S" declares a Java short return, which is why getType uses
            // CallShort; the descriptor and the Call variant must always match.
            getType_mid3 = clazz.GetMethod("getType", "()S");
            getCssText_mid4 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
            getParentRule_mid5 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
            getParentStyleSheet_mid6 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
            setCssText_mid7 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
        }

        /// <summary>
        /// Contructs a <see cref="CSSImportRuleJNIImpl"/> from an existing object.
        /// </summary>
        public CSSImportRuleJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // class org.w3c.dom.css.CSSStyleSheet getStyleSheet();
        // ()Lorg/w3c/dom/css/CSSStyleSheet;
        public CSSStyleSheet getStyleSheet()
        {
            // The raw reference is wrapped as CSSStyleSheetJNIImpl and returned through the
            // CSSStyleSheet interface; getParentStyleSheet below follows the same path with its
            // own method ID.
            CSSStyleSheetJNIImpl result = new CSSStyleSheetJNIImpl(getStyleSheet_mid0.CallObject(this)); return result;
        }

        // class org.w3c.dom.stylesheets.MediaList getMedia();
        // ()Lorg/w3c/dom/stylesheets/MediaList;
        public global::org.w3c.dom.stylesheets.MediaList getMedia()
        {
            global::org.w3c.dom.stylesheets.MediaListJNIImpl result = new global::org.w3c.dom.stylesheets.MediaListJNIImpl(getMedia_mid1.CallObject(this)); return result;
        }

        // class java.lang.String getHref();
        // ()Ljava/lang/String;
        public global::java.lang.String getHref()
        {
            global::java.lang.String result = new global::java.lang.String(getHref_mid2.CallObject(this)); return result;
        }

        // short getType();
        // ()S
        public short getType()
        {
            short result = getType_mid3.CallShort(this);
            return result;
        }

        // class java.lang.String getCssText();
        // ()Ljava/lang/String;
        public global::java.lang.String getCssText()
        {
            global::java.lang.String result = new global::java.lang.String(getCssText_mid4.CallObject(this)); return result;
        }

        // class org.w3c.dom.css.CSSRule getParentRule();
        // ()Lorg/w3c/dom/css/CSSRule;
        public CSSRule getParentRule()
        {
            // The parent rule is always wrapped in CSSRuleJNIImpl whatever its concrete Java
            // class, so callers see only the CSSRule interface members.
            CSSRuleJNIImpl result = new CSSRuleJNIImpl(getParentRule_mid5.CallObject(this)); return result;
        }

        // class org.w3c.dom.css.CSSStyleSheet getParentStyleSheet();
        // ()Lorg/w3c/dom/css/CSSStyleSheet;
        public CSSStyleSheet getParentStyleSheet()
        {
            CSSStyleSheetJNIImpl result = new CSSStyleSheetJNIImpl(getParentStyleSheet_mid6.CallObject(this)); return result;
        }

        // void setCssText(class java.lang.String arg0);
        // (Ljava/lang/String;)V
        public void setCssText(global::java.lang.String arg0)
        {
            // Passes the string wrapper as the single argument expected by
            // "(Ljava/lang/String;)V"; nothing comes back.
            setCssText_mid7.CallVoid(this, arg0);
        }

    }

}
