using System;
using Caffeine.Jni;
using java.lang;
using javax.xml.stream;

namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.StreamFilter; StreamFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StreamFilter {
    bool accept(XMLStreamReader arg0);
  }
}
