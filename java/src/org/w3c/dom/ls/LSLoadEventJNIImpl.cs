/*
 * Wraps a Java org.w3c.dom.ls.LSLoadEvent and exposes both its load data (the input and the new
 * document) and the general DOM event members it also implements. Every method handle, including
 * those for the Event members, is resolved through the single LSLoadEvent class handle and invoked
 * on the wrapped object. Object results are wrapped in new proxy instances, and primitive results
 * are returned as the matching C# type.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  public sealed class LSLoadEventJNIImpl : java.lang.Object, LSLoadEvent, org.w3c.dom.events.Event {
    public LSLoadEventJNIImpl(JObject other) : base(other) { }
     
    private static readonly JClass clazz = JClass.ForName("org/w3c/dom/ls/LSLoadEvent");

    public static JClass JClass {
      get { return clazz; }
    }


    private static readonly JMethod getInput_mid0 = clazz.GetMethod("getInput", "()Lorg/w3c/dom/ls/LSInput;");

    public LSInput getInput() {
      // The returned reference is wrapped in LSInputJNIImpl, so callers can use the LSInput
      // getters and setters on the same Java input object.
      return new LSInputJNIImpl(getInput_mid0.CallObject(this));
    }


    private static readonly JMethod getNewDocument_mid1 = clazz.GetMethod("getNewDocument", "()Lorg/w3c/dom/Document;");

    public Document getNewDocument() {
      return new DocumentJNIImpl(getNewDocument_mid1.CallObject(this));
    }


    private static readonly JMethod getType_mid2 = clazz.GetMethod("getType", "()Ljava/lang/String;");

    public java.lang.String getType() {
      return new java.lang.String(getType_mid2.CallObject(this));
    }


    private static readonly JMethod getTarget_mid3 = clazz.GetMethod("getTarget", "()Lorg/w3c/dom/events/EventTarget;");

    public org.w3c.dom.events.EventTarget getTarget() {
      return new org.w3c.dom.events.EventTargetJNIImpl(getTarget_mid3.CallObject(this));
    }


    /// <summary>
    /// Descriptor "()J" is a Java long, read with CallLong. Java long and C# long are both 64-bit
    /// signed, so the value passes through unchanged.
    /// </summary>
    private static readonly JMethod getTimeStamp_mid4 = clazz.GetMethod("getTimeStamp", "()J");

    public long getTimeStamp() {
      return getTimeStamp_mid4.CallLong(this);
    }


    private static readonly JMethod getBubbles_mid5 = clazz.GetMethod("getBubbles", "()Z");

    public bool getBubbles() {
      return getBubbles_mid5.CallBoolean(this);
    }


    private static readonly JMethod getCancelable_mid6 = clazz.GetMethod("getCancelable", "()Z");

    public bool getCancelable() {
      return getCancelable_mid6.CallBoolean(this);
    }


    private static readonly JMethod getCurrentTarget_mid7 = clazz.GetMethod("getCurrentTarget", "()Lorg/w3c/dom/events/EventTarget;");

    public org.w3c.dom.events.EventTarget getCurrentTarget() {
      return new org.w3c.dom.events.EventTargetJNIImpl(getCurrentTarget_mid7.CallObject(this));
    }


    /// <summary>
    /// Descriptor "()S" is a Java short, read with CallShort and returned as a C# short.
    /// </summary>
    private static readonly JMethod getEventPhase_mid8 = clazz.GetMethod("getEventPhase", "()S");

    public short getEventPhase() {
      return getEventPhase_mid8.CallShort(this);
    }


    /// <summary>
    /// Descriptor "(Ljava/lang/String;ZZ)V" fixes the order: the event type string comes first,
    /// then the can-bubble and cancelable booleans. arg0 to arg2 are forwarded in that same order.
    /// </summary>
    private static readonly JMethod initEvent_mid9 = clazz.GetMethod("initEvent", "(Ljava/lang/String;ZZ)V");

    public void initEvent(java.lang.String arg0, bool arg1, bool arg2) {
      initEvent_mid9.CallVoid(this, arg0, arg1, arg2);
    }


    private static readonly JMethod preventDefault_mid10 = clazz.GetMethod("preventDefault", "()V");

    public void preventDefault() {
      preventDefault_mid10.CallVoid(this);
    }


    private static readonly JMethod stopPropagation_mid11 = clazz.GetMethod("stopPropagation", "()V");

    public void stopPropagation() {
      stopPropagation_mid11.CallVoid(this);
    }


  }
}
