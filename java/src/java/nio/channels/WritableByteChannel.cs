using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.WritableByteChannel; WritableByteChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WritableByteChannel : global::java.nio.channels.Channel {
    int write(ByteBuffer arg0);
    void close();
    bool isOpen();
  }
}
