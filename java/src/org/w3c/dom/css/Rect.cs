using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.Rect; RectJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Rect {
    org.w3c.dom.css.CSSPrimitiveValue getLeft();
    org.w3c.dom.css.CSSPrimitiveValue getRight();
    org.w3c.dom.css.CSSPrimitiveValue getBottom();
    org.w3c.dom.css.CSSPrimitiveValue getTop();
  }
}
