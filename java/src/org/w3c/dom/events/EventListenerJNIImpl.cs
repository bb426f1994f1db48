/*
 * A C# proxy that forwards DOM event dispatch to a Java EventListener object through one method
 * ID, resolved once when the type is initialised.
 */
using System;
using Caffeine.Jni;

using java.lang;

namespace org.w3c.dom.events
{
    public sealed class EventListenerJNIImpl : java.lang.Object, EventListener
    {
        private static readonly JClass clazz;
        private static readonly JMethod handleEvent_mid0;
        public static JClass JClass { get { return clazz; } }
        static EventListenerJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/events/EventListener");
            handleEvent_mid0 = clazz.GetMethod("handleEvent", "(Lorg/w3c/dom/events/Event;)V");
        }
        public EventListenerJNIImpl(JObject other) : base(other){}
        /// <summary>
        /// The event proxy is passed straight through to the Java handleEvent method, which returns
        /// nothing.
        /// </summary>
        public void handleEvent(Event arg0)
        {
            handleEvent_mid0.CallVoid(this, arg0);
        }
    }
}
