using System;
using Caffeine.Jni;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.Watchable; WatchableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Watchable {
    WatchKey register(WatchService arg0, WatchEvent_Kind[] arg1, WatchEvent_Modifier[] arg2);
    WatchKey register(WatchService arg0, WatchEvent_Kind[] arg1);
  }
}
