namespace java.beans {
  using Caffeine;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.beans.PropertyChangeListener; PropertyChangeListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PropertyChangeListener {
    void propertyChange(global::java.beans.PropertyChangeEvent arg0);
  }
}
