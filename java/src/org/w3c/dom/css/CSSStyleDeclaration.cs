/*
 * One CSS declaration block. Properties are read by name, listed by index through getLength and
 * item, and written either as a whole through setCssText or one at a time.
 */
namespace org.w3c.dom.css {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSStyleDeclaration; CSSStyleDeclarationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSStyleDeclaration {
    /// <summary>
    /// arg0 is the property name, arg1 its value and arg2 its priority, such as "important", which
    /// getPropertyPriority later returns.
    /// </summary>
    void setProperty(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    int getLength();
    java.lang.String getPropertyValue(java.lang.String arg0);
    java.lang.String item(int arg0);
    java.lang.String getCssText();
    CSSRule getParentRule();
    void setCssText(java.lang.String arg0);
    CSSValue getPropertyCSSValue(java.lang.String arg0);
    java.lang.String getPropertyPriority(java.lang.String arg0);
    java.lang.String removeProperty(java.lang.String arg0);
  }
}
