using System;
using Caffeine.Jni;

namespace javax.naming.event_ {
  /// <summary>
  /// Java interface javax.naming.event.NamingListener; NamingListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NamingListener {
    void namingExceptionThrown(NamingExceptionEvent arg0);
  }
}
