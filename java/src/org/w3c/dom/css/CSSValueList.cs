using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSValueList; CSSValueListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSValueList : global::org.w3c.dom.css.CSSValue {
    int getLength();
    CSSValue item(int arg0);
    java.lang.String getCssText();
    void setCssText(java.lang.String arg0);
    short getCssValueType();
  }
}
