using System;
using Caffeine.Jni;

namespace java.util {
  /// <summary>
  /// Java interface java.util.RandomAccess; RandomAccessJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RandomAccess {
  }
}
