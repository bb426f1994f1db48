using System;
using Caffeine.Jni;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.WatchService; WatchServiceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WatchService : global::java.io.Closeable {
    WatchKey poll(long arg0, java.util.concurrent.TimeUnit arg1);
    WatchKey poll();
    void close();
    WatchKey take();
  }
}
