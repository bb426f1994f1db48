using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.WatchEvent; WatchEventJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WatchEvent {
    global::java.lang.Object context();
    int count();
    WatchEvent_Kind kind();
  }
}
