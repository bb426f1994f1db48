using System;
using Caffeine.Jni;

namespace java.io {
  /// <summary>
  /// Java interface java.io.ObjectStreamConstants; ObjectStreamConstantsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectStreamConstants {
  }
}
