/*
 * Lets C# code dispatch events to a Java EventTarget and register or remove listeners on it
 * through JNI. The static constructor resolves the EventTarget class and its three methods once.
 * Each wrapper method then passes its arguments unchanged to the cached handle, with this object
 * as the receiver.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.events
{
    /// <summary>
    /// Java class <c>org.w3c.dom.events.EventTarget</c>.
    /// </summary>
    public interface EventTarget
    {

        bool dispatchEvent(org.w3c.dom.events.Event arg0);

        void addEventListener(java.lang.String arg0, EventListener arg1, bool arg2);

        void removeEventListener(java.lang.String arg0, EventListener arg1, bool arg2);
    }


    /// <summary>
    /// JNI wrapper for Java class <c>org.w3c.dom.events.EventTarget</c>.
    /// </summary>
    public sealed class EventTargetJNIImpl : java.lang.Object, EventTarget
    {
        private static readonly JClass clazz;
        private static readonly JMethod dispatchEvent_mid0;
        private static readonly JMethod addEventListener_mid1;
        private static readonly JMethod removeEventListener_mid2;

        static EventTargetJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/events/EventTarget");
            dispatchEvent_mid0 = clazz.GetMethod("dispatchEvent", "(Lorg/w3c/dom/events/Event;)Z");
            // Add and remove share one descriptor: a String, an EventListener and a boolean, with
            // no result.
            addEventListener_mid1 = clazz.GetMethod("addEventListener", "(Ljava/lang/String;Lorg/w3c/dom/events/EventListener;Z)V");
            removeEventListener_mid2 = clazz.GetMethod("removeEventListener", "(Ljava/lang/String;Lorg/w3c/dom/events/EventListener;Z)V");
        }

        /// <summary>Creates a wrapper from an existing JNI object.</summary>
        public EventTargetJNIImpl(JObject other) : base(other) { }

        /// <summary>Java class object for this wrapper.</summary>
        public new static JClass JClass { get { return clazz; } }

        public bool dispatchEvent(org.w3c.dom.events.Event arg0)
        {
            // The event is forwarded as is, and the Java boolean result is handed back unchanged.
            bool ret_val = dispatchEvent_mid0.CallBoolean(this, arg0);
            return ret_val;
        }

        public void addEventListener(java.lang.String arg0, org.w3c.dom.events.EventListener arg1, bool arg2)
        {
            // All three arguments are passed in order, and the bool travels as the Java boolean
            // that the Z in the descriptor expects.
            addEventListener_mid1.CallVoid(this, arg0, arg1, arg2);
        }

        public void removeEventListener(java.lang.String arg0, org.w3c.dom.events.EventListener arg1, bool arg2)
        {
            // Takes the same argument shape as addEventListener, so both share one calling
            // pattern.
            removeEventListener_mid2.CallVoid(this, arg0, arg1, arg2);
        }
    }
}
