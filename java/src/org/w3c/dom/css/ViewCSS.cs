using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.ViewCSS; ViewCSSJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ViewCSS : global::org.w3c.dom.views.AbstractView {
    CSSStyleDeclaration getComputedStyle(Element arg0, java.lang.String arg1);
    org.w3c.dom.views.DocumentView getDocument();
  }
}
