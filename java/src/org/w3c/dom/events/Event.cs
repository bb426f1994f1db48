namespace org.w3c.dom.events {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.events.Event; EventJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Event {
    java.lang.String getType();
    EventTarget getTarget();
    long getTimeStamp();
    bool getBubbles();
    bool getCancelable();
    EventTarget getCurrentTarget();
    short getEventPhase();
    void initEvent(java.lang.String arg0, bool arg1, bool arg2);
    void preventDefault();
    void stopPropagation();
  }
}
