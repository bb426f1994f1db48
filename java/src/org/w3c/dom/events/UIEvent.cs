/*
 * Wraps a Java UIEvent object for C# code through JNI, covering the three UIEvent members plus the
 * ten inherited from Event. All thirteen method handles are resolved once against the UIEvent
 * class in the static constructor and reused afterward. Each method then makes one JNI call on
 * this object. Int, long, short and boolean results are returned directly, while the view and the
 * event targets are wrapped in new JNIImpl instances on every call.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.events
{
    /// <summary>
    /// Java class <c>org.w3c.dom.events.UIEvent</c>.
    /// </summary>
    public interface UIEvent : Event
    {

        org.w3c.dom.views.AbstractView getView();

        int getDetail();

        void initUIEvent(java.lang.String arg0, bool arg1, bool arg2, org.w3c.dom.views.AbstractView arg3, int arg4);
    }


    /// <summary>
    /// JNI wrapper for Java class <c>org.w3c.dom.events.UIEvent</c>.
    /// </summary>
    public sealed class UIEventJNIImpl : java.lang.Object, UIEvent
    {
        private static readonly JClass clazz;
        private static readonly JMethod getView_mid0;
        private static readonly JMethod getDetail_mid1;
        private static readonly JMethod initUIEvent_mid2;
        /// <summary>
        /// The handles from here through stopPropagation back the Event members, which this wrapper
        /// must implement itself because it derives only from java.lang.Object.
        /// </summary>
        private static readonly JMethod getType_mid3;
        private static readonly JMethod getTarget_mid4;
        private static readonly JMethod getTimeStamp_mid5;
        private static readonly JMethod getBubbles_mid6;
        private static readonly JMethod getCancelable_mid7;
        private static readonly JMethod getCurrentTarget_mid8;
        private static readonly JMethod getEventPhase_mid9;
        private static readonly JMethod initEvent_mid10;
        private static readonly JMethod preventDefault_mid11;
        private static readonly JMethod stopPropagation_mid12;

        static UIEventJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/events/UIEvent");
            getView_mid0 = clazz.GetMethod("getView", "()Lorg/w3c/dom/views/AbstractView;");
            getDetail_mid1 = clazz.GetMethod("getDetail", "()I");
            // The descriptor lists initUIEvent's parameters in order: a String, two booleans, an
            // AbstractView, then an int, with a void result.
            initUIEvent_mid2 = clazz.GetMethod("initUIEvent", "(Ljava/lang/String;ZZLorg/w3c/dom/views/AbstractView;I)V");
            getType_mid3 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            getTarget_mid4 = clazz.GetMethod("getTarget", "()Lorg/w3c/dom/events/EventTarget;");
            // "J" is a Java long, which is read with CallLong into a C# long.
            getTimeStamp_mid5 = clazz.GetMethod("getTimeStamp", "()J");
            getBubbles_mid6 = clazz.GetMethod("getBubbles", "()Z");
            getCancelable_mid7 = clazz.GetMethod("getCancelable", "()Z");
            getCurrentTarget_mid8 = clazz.GetMethod("getCurrentTarget", "()Lorg/w3c/dom/events/EventTarget;");
            // "S" is a Java short, so getEventPhase returns a C# short.
            getEventPhase_mid9 = clazz.GetMethod("getEventPhase", "()S");
            initEvent_mid10 = clazz.GetMethod("initEvent", "(Ljava/lang/String;ZZ)V");
            preventDefault_mid11 = clazz.GetMethod("preventDefault", "()V");
            stopPropagation_mid12 = clazz.GetMethod("stopPropagation", "()V");
        }

        /// <summary>Creates a wrapper from an existing JNI object.</summary>
        public UIEventJNIImpl(JObject other) : base(other) { }

        /// <summary>Java class object for this wrapper.</summary>
        public new static JClass JClass { get { return clazz; } }

        public org.w3c.dom.views.AbstractView getView()
        {
            // The returned view reference is wrapped in AbstractViewJNIImpl.
            var ret_val = new org.w3c.dom.views.AbstractViewJNIImpl(getView_mid0.CallObject(this));
            return ret_val;
        }

        public int getDetail()
        {
            int ret_val = getDetail_mid1.CallInt(this);
            return ret_val;
        }

        public void initUIEvent(java.lang.String arg0, bool arg1, bool arg2, org.w3c.dom.views.AbstractView arg3, int arg4)
        {
            // All five arguments are forwarded in declaration order, and nothing is checked on the
            // C# side before the call.
            initUIEvent_mid2.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
        }

        public java.lang.String getType()
        {
            var ret_val = new java.lang.String(getType_mid3.CallObject(this));
            return ret_val;
        }

        public org.w3c.dom.events.EventTarget getTarget()
        {
            // Both target accessors wrap their result as EventTargetJNIImpl, so the caller gets
            // only EventTarget's dispatch and listener members.
            var ret_val = new org.w3c.dom.events.EventTargetJNIImpl(getTarget_mid4.CallObject(this));
            return ret_val;
        }

        public long getTimeStamp()
        {
            long ret_val = getTimeStamp_mid5.CallLong(this);
            return ret_val;
        }

        public bool getBubbles()
        {
            bool ret_val = getBubbles_mid6.CallBoolean(this);
            return ret_val;
        }

        public bool getCancelable()
        {
            bool ret_val = getCancelable_mid7.CallBoolean(this);
            return ret_val;
        }

        public org.w3c.dom.events.EventTarget getCurrentTarget()
        {
            var ret_val = new org.w3c.dom.events.EventTargetJNIImpl(getCurrentTarget_mid8.CallObject(this));
            return ret_val;
        }

        public short getEventPhase()
        {
            short ret_val = getEventPhase_mid9.CallShort(this);
            return ret_val;
        }

        public void initEvent(java.lang.String arg0, bool arg1, bool arg2)
        {
            // This takes the type and the two flags only; initUIEvent above also sets the view and
            // detail.
            initEvent_mid10.CallVoid(this, arg0, arg1, arg2);
        }

        public void preventDefault()
        {
            preventDefault_mid11.CallVoid(this);
        }

        public void stopPropagation()
        {
            // This and preventDefault take no arguments and return nothing, so each is a bare void
            // call on this object.
            stopPropagation_mid12.CallVoid(this);
        }
    }
}
