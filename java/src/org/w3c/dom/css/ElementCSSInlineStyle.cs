using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.ElementCSSInlineStyle; ElementCSSInlineStyleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ElementCSSInlineStyle {
    global::org.w3c.dom.css.CSSStyleDeclaration getStyle();
  }
}
