namespace javax.naming.event_ {
  /// <summary>
  /// Java interface javax.naming.event.ObjectChangeListener; ObjectChangeListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectChangeListener : global::javax.naming.event_.NamingListener {
    void objectChanged(global::javax.naming.event_.NamingEvent arg0);
    void namingExceptionThrown(global::javax.naming.event_.NamingExceptionEvent arg0);
  }
}
