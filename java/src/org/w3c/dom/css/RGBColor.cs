using System;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;
using org.w3c.dom.css;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.RGBColor; RGBColorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RGBColor {
    CSSPrimitiveValue getBlue();
    CSSPrimitiveValue getGreen();
    CSSPrimitiveValue getRed();
  }
}
