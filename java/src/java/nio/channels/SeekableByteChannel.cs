using System;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.SeekableByteChannel; SeekableByteChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SeekableByteChannel : global::java.nio.channels.ByteChannel {
    long size();
    java.nio.channels.SeekableByteChannel position(long arg0);
    long position();
    int write(java.nio.ByteBuffer arg0);
    java.nio.channels.SeekableByteChannel truncate(long arg0);
    int read(java.nio.ByteBuffer arg0);
    void close();
    bool isOpen();
  }
}
