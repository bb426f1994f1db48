using Caffeine.Jni;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.Path; PathJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Path : global::java.lang.Comparable, global::java.lang.Iterable, global::java.nio.file.Watchable {
    java.lang.String toString();
  }
}
