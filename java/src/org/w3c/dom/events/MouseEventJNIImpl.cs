namespace org.w3c.dom.events {
    using System;
    using Caffeine.Jni;

    public sealed class MouseEventJNIImpl : java.lang.Object, MouseEvent, UIEvent, Event {
        /// <summary>
        /// Class object for org/w3c/dom/events/MouseEvent; every lookup below, including those for
        /// UIEvent and Event methods, goes through it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getButton_mid0;
        private static readonly Caffeine.Jni.JMethod getAltKey_mid1;
        private static readonly Caffeine.Jni.JMethod getClientX_mid2;
        private static readonly Caffeine.Jni.JMethod getClientY_mid3;
        private static readonly Caffeine.Jni.JMethod getCtrlKey_mid4;
        private static readonly Caffeine.Jni.JMethod getMetaKey_mid5;
        private static readonly Caffeine.Jni.JMethod getRelatedTarget_mid6;
        private static readonly Caffeine.Jni.JMethod getScreenX_mid7;
        private static readonly Caffeine.Jni.JMethod getScreenY_mid8;
        private static readonly Caffeine.Jni.JMethod getShiftKey_mid9;
        private static readonly Caffeine.Jni.JMethod initMouseEvent_mid10;
        private static readonly Caffeine.Jni.JMethod getView_mid11;
        private static readonly Caffeine.Jni.JMethod getDetail_mid12;
        private static readonly Caffeine.Jni.JMethod initUIEvent_mid13;
        private static readonly Caffeine.Jni.JMethod getType_mid14;
        private static readonly Caffeine.Jni.JMethod getTarget_mid15;
        private static readonly Caffeine.Jni.JMethod getTimeStamp_mid16;
        private static readonly Caffeine.Jni.JMethod getBubbles_mid17;
        private static readonly Caffeine.Jni.JMethod getCancelable_mid18;
        private static readonly Caffeine.Jni.JMethod getCurrentTarget_mid19;
        private static readonly Caffeine.Jni.JMethod getEventPhase_mid20;
        private static readonly Caffeine.Jni.JMethod initEvent_mid21;
        private static readonly Caffeine.Jni.JMethod preventDefault_mid22;
        private static readonly Caffeine.Jni.JMethod stopPropagation_mid23;

        /// <summary>
        /// Runs once before first use; if a lookup here throws, the runtime throws
        /// TypeInitializationException on each later access to the type.
        /// </summary>
        static MouseEventJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/events/MouseEvent");
            getButton_mid0 = clazz.GetMethod("getButton", "()S");
            getAltKey_mid1 = clazz.GetMethod("getAltKey", "()Z");
            getClientX_mid2 = clazz.GetMethod("getClientX", "()I");
            getClientY_mid3 = clazz.GetMethod("getClientY", "()I");
            getCtrlKey_mid4 = clazz.GetMethod("getCtrlKey", "()Z");
            getMetaKey_mid5 = clazz.GetMethod("getMetaKey", "()Z");
            getRelatedTarget_mid6 = clazz.GetMethod("getRelatedTarget", "()Lorg/w3c/dom/events/EventTarget;");
            getScreenX_mid7 = clazz.GetMethod("getScreenX", "()I");
            getScreenY_mid8 = clazz.GetMethod("getScreenY", "()I");
            getShiftKey_mid9 = clazz.GetMethod("getShiftKey", "()Z");
            // Read in order, the descriptor gives a String, two booleans, an AbstractView, five
            // ints, four booleans, a short and an EventTarget, fifteen parameters in all, and
            // returns void; initMouseEvent's arg0 to arg14 line up one to one with these
            // positions.
            initMouseEvent_mid10 = clazz.GetMethod("initMouseEvent", "(Ljava/lang/String;ZZLorg/w3c/dom/views/AbstractView;IIIIIZZZZSLorg/w3c/dom/events/EventTarget;)V");
            getView_mid11 = clazz.GetMethod("getView", "()Lorg/w3c/dom/views/AbstractView;");
            getDetail_mid12 = clazz.GetMethod("getDetail", "()I");
            initUIEvent_mid13 = clazz.GetMethod("initUIEvent", "(Ljava/lang/String;ZZLorg/w3c/dom/views/AbstractView;I)V");
            getType_mid14 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            getTarget_mid15 = clazz.GetMethod("getTarget", "()Lorg/w3c/dom/events/EventTarget;");
            // "()J" is a Java long, which is why getTimeStamp uses CallLong and returns a 64-bit
            // C# long.
            getTimeStamp_mid16 = clazz.GetMethod("getTimeStamp", "()J");
            getBubbles_mid17 = clazz.GetMethod("getBubbles", "()Z");
            getCancelable_mid18 = clazz.GetMethod("getCancelable", "()Z");
            getCurrentTarget_mid19 = clazz.GetMethod("getCurrentTarget", "()Lorg/w3c/dom/events/EventTarget;");
            // "()S" marks a Java short; getButton and getEventPhase both use CallShort for that
            // reason.
            getEventPhase_mid20 = clazz.GetMethod("getEventPhase", "()S");
            initEvent_mid21 = clazz.GetMethod("initEvent", "(Ljava/lang/String;ZZ)V");
            preventDefault_mid22 = clazz.GetMethod("preventDefault", "()V");
            stopPropagation_mid23 = clazz.GetMethod("stopPropagation", "()V");
        }

        public MouseEventJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public short getButton() {
            short _result = getButton_mid0.CallShort(this);
            return _result;
        }

        public bool getAltKey() {
            bool _result = getAltKey_mid1.CallBoolean(this);
            return _result;
        }

        public int getClientX() {
            int _result = getClientX_mid2.CallInt(this);
            return _result;
        }

        public int getClientY() {
            int _result = getClientY_mid3.CallInt(this);
            return _result;
        }

        public bool getCtrlKey() {
            bool _result = getCtrlKey_mid4.CallBoolean(this);
            return _result;
        }

        public bool getMetaKey() {
            bool _result = getMetaKey_mid5.CallBoolean(this);
            return _result;
        }

        public EventTarget getRelatedTarget() {
            // Related, current and plain targets are all wrapped in the general
            // EventTargetJNIImpl, a new one per call.
            EventTargetJNIImpl _result = new EventTargetJNIImpl(getRelatedTarget_mid6.CallObject(this));
            return _result;
        }

        public int getScreenX() {
            int _result = getScreenX_mid7.CallInt(this);
            return _result;
        }

        public int getScreenY() {
            int _result = getScreenY_mid8.CallInt(this);
            return _result;
        }

        public bool getShiftKey() {
            bool _result = getShiftKey_mid9.CallBoolean(this);
            return _result;
        }

        public void initMouseEvent(java.lang.String arg0, bool arg1, bool arg2, org.w3c.dom.views.AbstractView arg3, int arg4, int arg5, int arg6, int arg7, int arg8, bool arg9, bool arg10, bool arg11, bool arg12, short arg13, EventTarget arg14) {
            // Forwards all fifteen values unchanged. arg13 is a short to match the S slot, and the
            // five ints arg4 to arg8 must stay in order because the descriptor cannot tell them
            // apart by type.
            initMouseEvent_mid10.CallVoid(this, new object[] {arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9, arg10, arg11, arg12, arg13, arg14});
        }

        public org.w3c.dom.views.AbstractView getView() {
            // The view comes back wrapped in a new AbstractViewJNIImpl from the org.w3c.dom.views
            // namespace.
            org.w3c.dom.views.AbstractViewJNIImpl _result = new org.w3c.dom.views.AbstractViewJNIImpl(getView_mid11.CallObject(this));
            return _result;
        }

        public int getDetail() {
            int _result = getDetail_mid12.CallInt(this);
            return _result;
        }

        public void initUIEvent(java.lang.String arg0, bool arg1, bool arg2, org.w3c.dom.views.AbstractView arg3, int arg4) {
            // Takes the same leading four parameters as initMouseEvent, then one int, in the order
            // fixed by "(Ljava/lang/String;ZZLorg/w3c/dom/views/AbstractView;I)V".
            initUIEvent_mid13.CallVoid(this, new object[] {arg0, arg1, arg2, arg3, arg4});
        }

        public java.lang.String getType() {
            java.lang.String _result = new java.lang.String(getType_mid14.CallObject(this));
            return _result;
        }

        public EventTarget getTarget() {
            EventTargetJNIImpl _result = new EventTargetJNIImpl(getTarget_mid15.CallObject(this));
            return _result;
        }

        public long getTimeStamp() {
            long _result = getTimeStamp_mid16.CallLong(this);
            return _result;
        }

        public bool getBubbles() {
            bool _result = getBubbles_mid17.CallBoolean(this);
            return _result;
        }

        public bool getCancelable() {
            bool _result = getCancelable_mid18.CallBoolean(this);
            return _result;
        }

        public EventTarget getCurrentTarget() {
            EventTargetJNIImpl _result = new EventTargetJNIImpl(getCurrentTarget_mid19.CallObject(this));
            return _result;
        }

        public short getEventPhase() {
            short _result = getEventPhase_mid20.CallShort(this);
            return _result;
        }

        public void initEvent(java.lang.String arg0, bool arg1, bool arg2) {
            // Takes the event type string and two booleans, matching "(Ljava/lang/String;ZZ)V".
            initEvent_mid21.CallVoid(this, new object[] {arg0, arg1, arg2});
        }

        public void preventDefault() {
            // No argument array is passed; only this and the cached handle reach CallVoid.
            preventDefault_mid22.CallVoid(this);
        }

        public void stopPropagation() {
            stopPropagation_mid23.CallVoid(this);
        }
    }
}
