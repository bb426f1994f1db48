/*
 * Binds the Java class javax.xml.stream.FactoryFinder by name once at type initialization; it maps
 * no Java methods, only the class handle.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace javax.xml.stream {
internal class FactoryFinder : java.lang.Object {
private static readonly JClass clazz;
static FactoryFinder() {
clazz = JClass.ForName("javax/xml/stream/FactoryFinder");
}
protected FactoryFinder(JConstructor ctr, params object[] args) : base(ctr, args) {}
public FactoryFinder(JObject other) : base(other) {}
public static JClass JClass {
get {
return clazz;
}
}
}
}
