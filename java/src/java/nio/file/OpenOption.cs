using java.lang;
using Caffeine.Jni;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.OpenOption; OpenOptionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface OpenOption {
  }
}
