namespace org.w3c.dom.views {
  /// <summary>
  /// Java interface org.w3c.dom.views.DocumentView; DocumentViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentView {
    org.w3c.dom.views.AbstractView getDefaultView();
  }
}
