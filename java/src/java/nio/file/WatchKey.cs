using Caffeine.Jni;
using java.util;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.WatchKey; WatchKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WatchKey {
    bool reset();
    bool isValid();
    void cancel();
    List pollEvents();
    Watchable watchable();
  }
}
