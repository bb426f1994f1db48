namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSImportRule; CSSImportRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSImportRule : global::org.w3c.dom.css.CSSRule {
    CSSStyleSheet getStyleSheet();
    global::org.w3c.dom.stylesheets.MediaList getMedia();
    global::java.lang.String getHref();
    short getType();
    global::java.lang.String getCssText();
    CSSRule getParentRule();
    CSSStyleSheet getParentStyleSheet();
    void setCssText(global::java.lang.String arg0);
  }
}
