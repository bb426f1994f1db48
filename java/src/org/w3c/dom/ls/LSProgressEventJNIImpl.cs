/*
 * Exposes a Java LSProgressEvent to C# through JNI, covering both its own progress accessors and
 * the inherited Event members. The static constructor resolves the class and all thirteen method
 * handles once, by name and JNI type descriptor, before any instance is used. Each method then
 * forwards to one handle on the wrapped object. For reference results, it wraps the returned
 * object in a matching C# type.
 */
using Caffeine.Jni;

namespace org.w3c.dom.ls {
    public sealed class LSProgressEventJNIImpl : java.lang.Object, LSProgressEvent, org.w3c.dom.events.Event {
        private static readonly JClass clazz;
        private static readonly JMethod getPosition_mid0;
        private static readonly JMethod getInput_mid1;
        private static readonly JMethod getTotalSize_mid2;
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

        /// <summary>
        /// Every handle, including those for the Event methods, is looked up on the LSProgressEvent
        /// class rather than on the Event class.
        /// </summary>
        static LSProgressEventJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/ls/LSProgressEvent");
            getPosition_mid0 = clazz.GetMethod("getPosition", "()I");
            getInput_mid1 = clazz.GetMethod("getInput", "()Lorg/w3c/dom/ls/LSInput;");
            getTotalSize_mid2 = clazz.GetMethod("getTotalSize", "()I");
            getType_mid3 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            getTarget_mid4 = clazz.GetMethod("getTarget", "()Lorg/w3c/dom/events/EventTarget;");
            // J in the descriptor is a Java long, matching the CallLong used by getTimeStamp.
            getTimeStamp_mid5 = clazz.GetMethod("getTimeStamp", "()J");
            getBubbles_mid6 = clazz.GetMethod("getBubbles", "()Z");
            getCancelable_mid7 = clazz.GetMethod("getCancelable", "()Z");
            getCurrentTarget_mid8 = clazz.GetMethod("getCurrentTarget", "()Lorg/w3c/dom/events/EventTarget;");
            // S is a Java short, hence the CallShort in getEventPhase; the Z descriptors above are
            // booleans read with CallBoolean.
            getEventPhase_mid9 = clazz.GetMethod("getEventPhase", "()S");
            // The descriptor takes a String and two booleans and returns void, so initEvent passes
            // its three arguments in that order.
            initEvent_mid10 = clazz.GetMethod("initEvent", "(Ljava/lang/String;ZZ)V");
            preventDefault_mid11 = clazz.GetMethod("preventDefault", "()V");
            stopPropagation_mid12 = clazz.GetMethod("stopPropagation", "()V");
        }
        public LSProgressEventJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass {
            get { return clazz; }
        }

        public int getPosition() {
            int __ret = getPosition_mid0.CallInt(this);
            return __ret;
        }

        public LSInput getInput() {
            // Each object-returning getter builds a new wrapper around the result, so callers get
            // a fresh C# object on every call and never null from the getter itself.
            LSInput __ret = new LSInputJNIImpl(getInput_mid1.CallObject(this));
            return __ret;
        }

        public int getTotalSize() {
            int __ret = getTotalSize_mid2.CallInt(this);
            return __ret;
        }

        public java.lang.String getType() {
            // The Java string is wrapped as java.lang.String, not converted to a C# string.
            java.lang.String __ret = new java.lang.String(getType_mid3.CallObject(this));
            return __ret;
        }

        public org.w3c.dom.events.EventTarget getTarget() {
            org.w3c.dom.events.EventTarget __ret = new org.w3c.dom.events.EventTargetJNIImpl(getTarget_mid4.CallObject(this));
            return __ret;
        }

        public long getTimeStamp() {
            long __ret = getTimeStamp_mid5.CallLong(this);
            return __ret;
        }

        public bool getBubbles() {
            bool __ret = getBubbles_mid6.CallBoolean(this);
            return __ret;
        }

        public bool getCancelable() {
            bool __ret = getCancelable_mid7.CallBoolean(this);
            return __ret;
        }

        public org.w3c.dom.events.EventTarget getCurrentTarget() {
            // This uses the same descriptor as getTarget but a separate handle; under DOM event
            // rules the current target can differ from the original target during propagation.
            org.w3c.dom.events.EventTarget __ret = new org.w3c.dom.events.EventTargetJNIImpl(getCurrentTarget_mid8.CallObject(this));
            return __ret;
        }

        public short getEventPhase() {
            short __ret = getEventPhase_mid9.CallShort(this);
            return __ret;
        }

        public void initEvent(java.lang.String arg0, bool arg1, bool arg2) {
            initEvent_mid10.CallVoid(this, arg0, arg1, arg2);
        }

        public void preventDefault() {
            preventDefault_mid11.CallVoid(this);
        }

        public void stopPropagation() {
            stopPropagation_mid12.CallVoid(this);
        }

    }

}
