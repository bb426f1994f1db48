namespace org.w3c.dom.css {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.css.DocumentCSS; DocumentCSSJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentCSS : global::org.w3c.dom.stylesheets.DocumentStyle {
    CSSStyleDeclaration getOverrideStyle(org.w3c.dom.Element arg0, java.lang.String arg1);
    org.w3c.dom.stylesheets.StyleSheetList getStyleSheets();
  }
}
