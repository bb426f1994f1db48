/*
 * Wraps a Java XMLEventAllocator for JNI calls, resolving the interface and three method handles
 * once at type initialization and wrapping each object result in a JNIImpl class.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace javax.xml.stream.util {
public sealed class XMLEventAllocatorJNIImpl : java.lang.Object, XMLEventAllocator {
private static readonly JClass clazz;
private static readonly JMethod newInstance_mid0;
private static readonly JMethod allocate_mid1;
private static readonly JMethod allocate_mid2;
static XMLEventAllocatorJNIImpl() {
clazz = JClass.ForName("javax/xml/stream/util/XMLEventAllocator");
newInstance_mid0 = clazz.GetMethod("newInstance", "()Ljavax/xml/stream/util/XMLEventAllocator;");
allocate_mid1 = clazz.GetMethod("allocate", "(Ljavax/xml/stream/XMLStreamReader;)Ljavax/xml/stream/events/XMLEvent;");
// Both allocate overloads share a name, so only their descriptors tell them apart; the second
// returns void.
allocate_mid2 = clazz.GetMethod("allocate", "(Ljavax/xml/stream/XMLStreamReader;Ljavax/xml/stream/util/XMLEventConsumer;)V");
}
public XMLEventAllocatorJNIImpl(JObject other) : base(other) {}
public static JClass JClass {
get {
return clazz;
}
}
/// <summary>
/// newInstance runs on this instance rather than statically, and its result becomes another
/// XMLEventAllocatorJNIImpl.
/// </summary>
public XMLEventAllocator newInstance() {
XMLEventAllocatorJNIImpl result = new XMLEventAllocatorJNIImpl(newInstance_mid0.CallObject(this));
return result;
}
public javax.xml.stream.events.XMLEvent allocate(XMLStreamReader arg0) {
javax.xml.stream.events.XMLEventJNIImpl result = new javax.xml.stream.events.XMLEventJNIImpl(allocate_mid1.CallObject(this, arg0));
return result;
}
public void allocate(XMLStreamReader arg0, XMLEventConsumer arg1) {
allocate_mid2.CallVoid(this, arg0, arg1);
}
}
}
