using System;
using Caffeine.Jni;

namespace java.io {
  /// <summary>
  /// Java interface java.io.Flushable; FlushableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Flushable {
    void flush();
  }
}
