using System;
using Caffeine.Jni;

namespace javax.xml.stream.util {
  /// <summary>
  /// Java interface javax.xml.stream.util.XMLEventConsumer; XMLEventConsumerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLEventConsumer {
    void add(javax.xml.stream.events.XMLEvent arg0);
  }
}
