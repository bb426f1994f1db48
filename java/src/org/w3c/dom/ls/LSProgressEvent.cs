/*
 * Declares the C# view of a Java parsing progress event reached through JNI. It reports position,
 * total size and the input alongside the general event members.
 */
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSProgressEvent; LSProgressEventJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSProgressEvent : global::org.w3c.dom.events.Event {
    /// <summary>
    /// Position and total size are 32-bit ints, so they cannot express counts above int.MaxValue.
    /// </summary>
    int getPosition();
    LSInput getInput();
    int getTotalSize();
    java.lang.String getType();
    org.w3c.dom.events.EventTarget getTarget();
    long getTimeStamp();
    bool getBubbles();
    bool getCancelable();
    org.w3c.dom.events.EventTarget getCurrentTarget();
    short getEventPhase();
    void initEvent(java.lang.String arg0, bool arg1, bool arg2);
    void preventDefault();
    void stopPropagation();
  }
}
