/*
 * A CSS style sheet: rules are listed by getCssRules and edited by index through insertRule and
 * deleteRule, and the members from getType on repeat StyleSheet.
 */
using System;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;
using org.w3c.dom.css;
using org.w3c.dom.stylesheets;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSStyleSheet; CSSStyleSheetJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSStyleSheet : global::org.w3c.dom.stylesheets.StyleSheet {
    void deleteRule(int arg0);
    CSSRuleList getCssRules();
    CSSRule getOwnerRule();
    /// <summary>
    /// Parses arg0 as one rule, inserts it before index arg1 and returns that index; on a sheet
    /// with three rules, arg1 = 3 appends at the end.
    /// </summary>
    int insertRule(java.lang.String arg0,int arg1);
    java.lang.String getType();
    java.lang.String getTitle();
    Node getOwnerNode();
    MediaList getMedia();
    StyleSheet getParentStyleSheet();
    bool getDisabled();
    java.lang.String getHref();
    void setDisabled(bool arg0);
  }
}
