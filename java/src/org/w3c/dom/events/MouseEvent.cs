/*
 * A DOM mouse event layered on UIEvent and Event. Position, modifier keys, button and related
 * target are read through getters, and initMouseEvent sets them all in one call. The UIEvent and
 * Event members follow, repeated with the same signatures.
 */
namespace org.w3c.dom.events {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.events.MouseEvent; MouseEventJNIImpl wraps objects that implement it.
  /// </summary>
  public interface MouseEvent : global::org.w3c.dom.events.UIEvent {
    short getButton();
    bool getAltKey();
    int getClientX();
    int getClientY();
    bool getCtrlKey();
    bool getMetaKey();
    EventTarget getRelatedTarget();
    int getScreenX();
    int getScreenY();
    bool getShiftKey();
    /// <summary>
    /// Arguments follow the DOM order: type, bubbles, cancelable, view, detail, screen X and Y,
    /// client X and Y, then the ctrl, alt, shift and meta keys, then button and related target.
    /// </summary>
    void initMouseEvent(java.lang.String arg0, bool arg1, bool arg2, org.w3c.dom.views.AbstractView arg3, int arg4, int arg5, int arg6, int arg7, int arg8, bool arg9, bool arg10, bool arg11, bool arg12, short arg13, EventTarget arg14);
    org.w3c.dom.views.AbstractView getView();
    int getDetail();
    void initUIEvent(java.lang.String arg0, bool arg1, bool arg2, org.w3c.dom.views.AbstractView arg3, int arg4);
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
