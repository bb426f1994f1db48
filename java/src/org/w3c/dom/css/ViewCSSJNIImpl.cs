/*
 * Wraps any Java object implementing the DOM CSS ViewCSS interface, forwarding getComputedStyle
 * and getDocument through JNI handles resolved once in the static constructor.
 */
using Caffeine.Jni;

namespace org.w3c.dom.css {
  public sealed class ViewCSSJNIImpl
    : java.lang.Object, ViewCSS
  {
    static JClass clazz;
    static JMethod getComputedStyle_mid0, getDocument_mid1;
    static ViewCSSJNIImpl() {
      clazz = JClass.ForName("org/w3c/dom/css/ViewCSS");
      getComputedStyle_mid0 = clazz.GetMethod("getComputedStyle", "(Lorg/w3c/dom/Element;Ljava/lang/String;)Lorg/w3c/dom/css/CSSStyleDeclaration;");
      getDocument_mid1 = clazz.GetMethod("getDocument", "()Lorg/w3c/dom/views/DocumentView;");
    }
    public static new JClass JClass { get { return clazz; } }
    public ViewCSSJNIImpl(JObject other) : base(other) {}
    public CSSStyleDeclaration getComputedStyle(Element arg0, java.lang.String arg1) {
      // The element and the pseudo-element string go to Java in that order, and the result is
      // wrapped as a CSSStyleDeclarationJNIImpl.
      CSSStyleDeclarationJNIImpl __ret = new CSSStyleDeclarationJNIImpl(getComputedStyle_mid0.CallObject(this, arg0, arg1));
      return __ret;
    }

    public org.w3c.dom.views.DocumentView getDocument() {
      org.w3c.dom.views.DocumentViewJNIImpl __ret = new org.w3c.dom.views.DocumentViewJNIImpl(getDocument_mid1.CallObject(this));
      return __ret;
    }
  }
}
