using System;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.events {
  /// <summary>
  /// Java interface org.w3c.dom.events.EventListener; EventListenerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EventListener {
    void handleEvent(Event arg0);
  }
}
