using System;
using Caffeine.Jni;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.GatheringByteChannel; GatheringByteChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface GatheringByteChannel : global::java.nio.channels.WritableByteChannel {
    System.Int64 write(ByteBuffer[] arg0, System.Int32 arg1, System.Int32 arg2);
    System.Int64 write(ByteBuffer[] arg0);
    System.Int32 write(ByteBuffer arg0);
    void close();
    System.Boolean isOpen();
  }
}
