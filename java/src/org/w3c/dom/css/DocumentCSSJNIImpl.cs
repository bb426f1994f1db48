/*
 * Forwards the two DocumentCSS queries through JNI. The static constructor caches the interface
 * class and both method handles once. Each method calls its handle on the wrapped object and wraps
 * the returned reference in a new C# wrapper, including getStyleSheets, which the class implements
 * for DocumentStyle.
 */
namespace org.w3c.dom.css {
    using System;
    using Caffeine.Jni;

    public sealed class DocumentCSSJNIImpl : java.lang.Object, DocumentCSS, org.w3c.dom.stylesheets.DocumentStyle {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getOverrideStyle_mid0;
        private static readonly Caffeine.Jni.JMethod getStyleSheets_mid1;

        static DocumentCSSJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/css/DocumentCSS");
            getOverrideStyle_mid0 = clazz.GetMethod("getOverrideStyle", "(Lorg/w3c/dom/Element;Ljava/lang/String;)Lorg/w3c/dom/css/CSSStyleDeclaration;");
            getStyleSheets_mid1 = clazz.GetMethod("getStyleSheets", "()Lorg/w3c/dom/stylesheets/StyleSheetList;");
        }

        public DocumentCSSJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public CSSStyleDeclaration getOverrideStyle(org.w3c.dom.Element arg0, java.lang.String arg1) {
            // The element and the string go into the argument array in the descriptor's
            // Element-then-String order.
            CSSStyleDeclarationJNIImpl _result = new CSSStyleDeclarationJNIImpl(getOverrideStyle_mid0.CallObject(this, new object[] {arg0, arg1}));
            return _result;
        }

        public org.w3c.dom.stylesheets.StyleSheetList getStyleSheets() {
            org.w3c.dom.stylesheets.StyleSheetListJNIImpl _result = new org.w3c.dom.stylesheets.StyleSheetListJNIImpl(getStyleSheets_mid1.CallObject(this));
            return _result;
        }
    }
}
