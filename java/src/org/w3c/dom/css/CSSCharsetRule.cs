using Caffeine.Jni;

namespace org.w3c.dom.css {
  using java.lang;
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSCharsetRule; CSSCharsetRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSCharsetRule : global::org.w3c.dom.css.CSSRule {
    java.lang.String getEncoding();
    void setEncoding(java.lang.String arg0);
    short getType();
    java.lang.String getCssText();
    org.w3c.dom.css.CSSRule getParentRule();
    org.w3c.dom.css.CSSStyleSheet getParentStyleSheet();
    void setCssText(java.lang.String arg0);
  }
}
