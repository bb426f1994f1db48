using Caffeine.Jni;

namespace org.w3c.dom.views {
  /// <summary>
  /// Java interface org.w3c.dom.views.AbstractView; AbstractViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AbstractView {
    org.w3c.dom.views.DocumentView getDocument();
  }
}
