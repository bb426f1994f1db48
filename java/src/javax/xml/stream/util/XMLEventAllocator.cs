using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace javax.xml.stream.util {
  /// <summary>
  /// Java interface javax.xml.stream.util.XMLEventAllocator; XMLEventAllocatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLEventAllocator {
    XMLEventAllocator newInstance();
    javax.xml.stream.events.XMLEvent allocate(XMLStreamReader arg0);
    void allocate(XMLStreamReader arg0, XMLEventConsumer arg1);
  }
}
