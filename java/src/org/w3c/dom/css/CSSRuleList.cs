using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.CSSRuleList; CSSRuleListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CSSRuleList {
    int getLength();
    CSSRule item(int arg0);
  }
}
