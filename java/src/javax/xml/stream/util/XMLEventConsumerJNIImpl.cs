/*
 * Wraps a Java XMLEventConsumer so C# code can call its add method through JNI. The class handle
 * and method ID are looked up once in the static constructor and shared by all instances.
 */
using System;
using Caffeine.Jni;
namespace javax.xml.stream.util {
    public sealed class XMLEventConsumerJNIImpl : java.lang.Object, XMLEventConsumer {
        static readonly JClass clazz;
        static readonly JMethod add_mid0;
        static XMLEventConsumerJNIImpl() {
            clazz = JClass.ForName("javax/xml/stream/util/XMLEventConsumer");
            add_mid0 = clazz.GetMethod("add","(Ljavax/xml/stream/events/XMLEvent;)V");
        }
        public XMLEventConsumerJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public void add(javax.xml.stream.events.XMLEvent arg0) {
            // The event is forwarded unchanged as the single XMLEvent parameter named in the
            // descriptor; nothing comes back, matching the V return.
            add_mid0.CallVoid(this, arg0);
        }
    }
}
