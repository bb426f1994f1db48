using System;
using System.IO;
using Caffeine.Jni;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.PathMatcher; PathMatcherJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PathMatcher {
    bool matches(Path arg0);
  }
}
