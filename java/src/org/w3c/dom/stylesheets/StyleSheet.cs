namespace org.w3c.dom.stylesheets {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.stylesheets.StyleSheet; StyleSheetJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StyleSheet {
    java.lang.String getType();
    java.lang.String getTitle();
    Node getOwnerNode();
    MediaList getMedia();
    StyleSheet getParentStyleSheet();
    bool getDisabled();
    java.lang.String getHref();
    void setDisabled(bool arg0);
  }
}
