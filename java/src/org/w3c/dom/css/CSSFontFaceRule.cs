using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSFontFaceRule; CSSFontFaceRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSFontFaceRule : global::org.w3c.dom.css.CSSRule {
    CSSStyleDeclaration getStyle();
    Int16 getType();
    java.lang.String getCssText();
    CSSRule getParentRule();
    CSSStyleSheet getParentStyleSheet();
    void setCssText(java.lang.String arg0);
  }
}
