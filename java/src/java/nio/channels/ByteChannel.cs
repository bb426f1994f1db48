namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.ByteChannel; ByteChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ByteChannel : global::java.nio.channels.ReadableByteChannel, global::java.nio.channels.WritableByteChannel {
    int read(java.nio.ByteBuffer arg0);
    void close();
    bool isOpen();
    int write(java.nio.ByteBuffer arg0);
  }
}
