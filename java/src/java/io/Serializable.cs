using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.io {
  /// <summary>
  /// Java interface java.io.Serializable; SerializableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Serializable {
  }
}
