using System;
using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.stylesheets {
  /// <summary>
  /// Java interface org.w3c.dom.stylesheets.LinkStyle; LinkStyleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LinkStyle {
    StyleSheet getSheet();
  }
}
