/*
 * Pulls XML as event objects. It extends java.util.Iterator, so next returns Object while
 * nextEvent returns a typed XMLEvent.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.XMLEventReader; XMLEventReaderJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLEventReader : global::java.util.Iterator {
    java.lang.Object getProperty(java.lang.String arg0);
    bool hasNext();
    void close();
    /// <summary>
    /// Returns the next event without consuming it.
    /// </summary>
    javax.xml.stream.events.XMLEvent peek();
    java.lang.String getElementText();
    /// <summary>
    /// Skips whitespace to reach the next start or end element.
    /// </summary>
    javax.xml.stream.events.XMLEvent nextTag();
    javax.xml.stream.events.XMLEvent nextEvent();
    void remove();
    java.lang.Object next();
  }
}
