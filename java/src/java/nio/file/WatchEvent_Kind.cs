using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.WatchEvent.Kind; WatchEvent_KindJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WatchEvent_Kind {
    java.lang.String name();
    java.lang.Class type();
  }
}
