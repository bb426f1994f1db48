/*
 * A DOM mutation event for a tree or attribute change; its values are set once through
 * initMutationEvent and read through the getters. The Event members follow unchanged.
 */
namespace org.w3c.dom.events {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.events.MutationEvent; MutationEventJNIImpl wraps objects that implement it.
  /// </summary>
  public interface MutationEvent : global::org.w3c.dom.events.Event {
    java.lang.String getNewValue();
    Node getRelatedNode();
    /// <summary>
    /// Arguments are type, bubbles, cancelable, related node, previous value, new value, attribute
    /// name and attribute change code. The bare name Node resolves to org.w3c.dom.Node through the
    /// enclosing namespace.
    /// </summary>
    void initMutationEvent(java.lang.String arg0, bool arg1, bool arg2, Node arg3, java.lang.String arg4, java.lang.String arg5, java.lang.String arg6, short arg7);
    short getAttrChange();
    java.lang.String getAttrName();
    java.lang.String getPrevValue();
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
