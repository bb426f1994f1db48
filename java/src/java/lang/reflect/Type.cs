using System;
using Caffeine.Jni;

namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.Type; TypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Type {
  }
}
