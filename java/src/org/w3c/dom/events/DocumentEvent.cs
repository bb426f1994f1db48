namespace org.w3c.dom.events {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.events.DocumentEvent; DocumentEventJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentEvent {
    global::org.w3c.dom.events.Event createEvent(global::java.lang.String arg0);
  }
}
