using Caffeine.Jni;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.InterruptibleChannel; InterruptibleChannelJNIImpl wraps objects that implement it.
  /// </summary>
  public interface InterruptibleChannel : global::java.nio.channels.Channel {
    void close();
    bool isOpen();
  }
}
