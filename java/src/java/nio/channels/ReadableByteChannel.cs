using System;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.ReadableByteChannel; ReadableByteChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ReadableByteChannel : global::java.nio.channels.Channel {
    int read(java.nio.ByteBuffer arg0);
    void close();
    bool isOpen();
  }
}
