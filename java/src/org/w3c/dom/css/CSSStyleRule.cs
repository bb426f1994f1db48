using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSStyleRule; CSSStyleRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSStyleRule : global::org.w3c.dom.css.CSSRule {
    CSSStyleDeclaration getStyle();
    java.lang.String getSelectorText();
    void setSelectorText(java.lang.String arg0);
    short getType();
    java.lang.String getCssText();
    CSSRule getParentRule();
    CSSStyleSheet getParentStyleSheet();
    void setCssText(java.lang.String arg0);
  }
}
