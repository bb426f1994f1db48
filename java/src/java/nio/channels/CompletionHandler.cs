using Caffeine.Jni;
using java.lang;

namespace java.nio.channels {
  /// <summary>
  /// Java interface java.nio.channels.CompletionHandler; CompletionHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CompletionHandler {
  }
}
