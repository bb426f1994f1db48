using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.WatchEvent.Modifier; WatchEvent_ModifierJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WatchEvent_Modifier {
    java.lang.String name();
  }
}
