/*
 * A single CSS value whose kind getPrimitiveType reports as a short code. The float getter and
 * setter take a unit code as arg0, so getFloatValue with the pixel code reads a length in pixels
 * and raises an error when that conversion is not possible.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSPrimitiveValue; CSSPrimitiveValueJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSPrimitiveValue : global::org.w3c.dom.css.CSSValue {
    void setStringValue(short arg0, java.lang.String arg1);
    java.lang.String getStringValue();
    short getPrimitiveType();
    float getFloatValue(short arg0);
    Counter getCounterValue();
    RGBColor getRGBColorValue();
    Rect getRectValue();
    void setFloatValue(short arg0, float arg1);
    java.lang.String getCssText();
    void setCssText(java.lang.String arg0);
    short getCssValueType();
  }
}
