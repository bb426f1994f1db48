/*
 * Lets C# code call accept on an existing Java StreamFilter, using a method handle resolved once
 * in the static constructor.
 */
using System;
using Caffeine.Jni;
using java.lang;
using javax.xml.stream;
namespace javax.xml.stream {
public sealed class StreamFilterJNIImpl : java.lang.Object, StreamFilter {
  static JClass clazz;
  static JMethod accept_mid0;
  static StreamFilterJNIImpl() {
    clazz = JClass.ForName("javax/xml/stream/StreamFilter");
    accept_mid0 = clazz.GetMethod("accept", "(Ljavax/xml/stream/XMLStreamReader;)Z");
  }

  public StreamFilterJNIImpl(JObject other) : base(other) {
  }

  public static new JClass JClass {
    get {
      return clazz;
    }
  }

  public bool accept(XMLStreamReader arg0) {
    // The reader is an interface type cast to JObject, so it must be a JObject-based wrapper or
    // the cast throws InvalidCastException.
    bool __result = accept_mid0.CallBoolean(this,(JObject)arg0);
    return __result;
  }
}
}
