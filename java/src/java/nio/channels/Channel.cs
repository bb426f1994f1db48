using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.Channel; ChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Channel : global::java.io.Closeable {
    void close();
    bool isOpen();
  }
}
