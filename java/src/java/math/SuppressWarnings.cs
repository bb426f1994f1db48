using System;
using Caffeine.Jni;

namespace java.lang {
  /// <summary>
  /// Java interface java.lang.SuppressWarnings; SuppressWarningsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SuppressWarnings : global::java.lang.annotation.Annotation {
    String[] value();
    bool equals(Object arg0);
    String toString();
    int hashCode();
    Class annotationType();
  }
}
