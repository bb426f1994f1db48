using System;
using javax.naming.directory;

namespace javax.naming.event_ {
  /// <summary>
  /// Java interface javax.naming.event.NamespaceChangeListener; NamespaceChangeListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NamespaceChangeListener : global::javax.naming.event_.NamingListener {
    void objectAdded(javax.naming.event_.NamingEvent arg0);
    void objectRemoved(javax.naming.event_.NamingEvent arg0);
    void objectRenamed(javax.naming.event_.NamingEvent arg0);
    void namingExceptionThrown(javax.naming.event_.NamingExceptionEvent arg0);
  }
}
