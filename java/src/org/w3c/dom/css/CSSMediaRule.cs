/*
 * A CSS @media rule: its media list plus a nested rule list edited by index, where insertRule
 * returns the index the new rule landed at; the last five members repeat CSSRule.
 */
namespace org.w3c.dom.css {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSMediaRule; CSSMediaRuleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSMediaRule : global::org.w3c.dom.css.CSSRule {
    org.w3c.dom.stylesheets.MediaList getMedia();
    void deleteRule(int arg0);
    CSSRuleList getCssRules();
    int insertRule(java.lang.String arg0, int arg1);
    short getType();
    java.lang.String getCssText();
    CSSRule getParentRule();
    CSSStyleSheet getParentStyleSheet();
    void setCssText(java.lang.String arg0);
  }
}
