using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSValue; CSSValueJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSValue {
    java.lang.String getCssText();
    void setCssText(java.lang.String arg0);
    short getCssValueType();
  }
}
