namespace org.w3c.dom.stylesheets {
  /// <summary>
  /// Java interface org.w3c.dom.stylesheets.DocumentStyle; DocumentStyleJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentStyle {
    org.w3c.dom.stylesheets.StyleSheetList getStyleSheets();
  }
}
