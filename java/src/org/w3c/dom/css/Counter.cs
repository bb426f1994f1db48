using System;
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.css {
  /// <summary>
  /// Java interface org.w3c.dom.css.Counter; CounterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Counter {
    java.lang.String getSeparator();
    java.lang.String getIdentifier();
    java.lang.String getListStyle();
  }
}
