/*
 * Wraps a Java object implementing the DOM DocumentEvent interface so C# can ask it, by event type
 * name, to create an Event. The class and its single method ID are resolved once in the static
 * constructor.
 */
namespace org.w3c.dom.events {
    using System;
    using Caffeine.Jni;
    
    public sealed class DocumentEventJNIImpl : global::java.lang.Object, global::org.w3c.dom.events.DocumentEvent {
        private static readonly JClass clazz;
        private static readonly JMethod createEvent_mid0;
        static DocumentEventJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/events/DocumentEvent");
            createEvent_mid0 = clazz.GetMethod("createEvent", "(Ljava/lang/String;)Lorg/w3c/dom/events/Event;");
        }
        public DocumentEventJNIImpl(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public global::org.w3c.dom.events.Event createEvent(global::java.lang.String arg0) {
            // The created Java Event is returned inside a new EventJNIImpl wrapper.
            return new global::org.w3c.dom.events.EventJNIImpl(createEvent_mid0.CallObject(this, arg0));
        }
    }
}
