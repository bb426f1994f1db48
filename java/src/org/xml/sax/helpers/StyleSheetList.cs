using Caffeine.Jni;

namespace org.w3c.dom.stylesheets {
  /// <summary>
  /// Java interface org.w3c.dom.stylesheets.StyleSheetList; StyleSheetListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StyleSheetList {
    int getLength();
    org.w3c.dom.stylesheets.StyleSheet item(int arg0);
  }
}
