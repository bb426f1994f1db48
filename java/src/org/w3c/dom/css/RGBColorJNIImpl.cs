/*
 * Wraps a Java RGBColor so C# can read its red, green and blue components; the static constructor
 * resolves the three getters once, and each getter wraps the Java result in a new
 * CSSPrimitiveValueJNIImpl.
 */
using System;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;
using org.w3c.dom.css;
namespace org.w3c.dom.css {
public sealed class RGBColorJNIImpl : java.lang.Object, RGBColor {
  static JClass clazz;
  static JMethod getBlue_mid0;
  static JMethod getGreen_mid1;
  static JMethod getRed_mid2;
  static RGBColorJNIImpl() {
    clazz = JClass.ForName("org/w3c/dom/css/RGBColor");
    // All three descriptors take nothing and return a CSSPrimitiveValue, so each component is a
    // CSS value object rather than a raw number.
    getBlue_mid0 = clazz.GetMethod("getBlue", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
    getGreen_mid1 = clazz.GetMethod("getGreen", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
    getRed_mid2 = clazz.GetMethod("getRed", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
  }

  public RGBColorJNIImpl(JObject other) : base(other) {
  }

  public static new JClass JClass {
    get {
      return clazz;
    }
  }

  public CSSPrimitiveValue getBlue() {
    CSSPrimitiveValueJNIImpl __result = new CSSPrimitiveValueJNIImpl(getBlue_mid0.CallObject(this));
    return __result;
  }

  public CSSPrimitiveValue getGreen() {
    CSSPrimitiveValueJNIImpl __result = new CSSPrimitiveValueJNIImpl(getGreen_mid1.CallObject(this));
    return __result;
  }

  public CSSPrimitiveValue getRed() {
    CSSPrimitiveValueJNIImpl __result = new CSSPrimitiveValueJNIImpl(getRed_mid2.CallObject(this));
    return __result;
  }
}
}
