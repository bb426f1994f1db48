using System;
using Caffeine.Jni;
using Class = java.lang.Class;
using Object = java.lang.Object;
using String = java.lang.String;

namespace java.lang.annotation {
  /// <summary>
  /// Java interface java.lang.annotation.Documented; DocumentedJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Documented : global::java.lang.annotation.Annotation {
    bool equals(Object arg0);
    String toString();
    int hashCode();
    Class annotationType();
  }
}
