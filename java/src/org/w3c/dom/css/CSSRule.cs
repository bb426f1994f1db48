namespace org.w3c.dom.css {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSRule; CSSRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSRule {
    short getType();
    java.lang.String getCssText();
    CSSRule getParentRule();
    CSSStyleSheet getParentStyleSheet();
    void setCssText(java.lang.String arg0);
  }
}
