using Caffeine.Jni;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.AsynchronousChannel; AsynchronousChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AsynchronousChannel : global::java.nio.channels.Channel {
    void close();
    bool isOpen();
  }
}
