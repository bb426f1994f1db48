namespace org.w3c.dom.css {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSUnknownRule; CSSUnknownRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSUnknownRule : global::org.w3c.dom.css.CSSRule {
    short getType();
    java.lang.String getCssText();
    CSSRule getParentRule();
    org.w3c.dom.css.CSSStyleSheet getParentStyleSheet();
    void setCssText(java.lang.String arg0);
  }
}
