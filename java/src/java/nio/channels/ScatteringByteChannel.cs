namespace java.nio.channels {
  using global::System;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.nio.channels.ScatteringByteChannel; ScatteringByteChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ScatteringByteChannel : global::java.nio.channels.ReadableByteChannel {
    long read(global::java.nio.ByteBuffer[] arg0, int arg1, int arg2);
    long read(global::java.nio.ByteBuffer[] arg0);
    int read(global::java.nio.ByteBuffer arg0);
    void close();
    bool isOpen();
  }
}
