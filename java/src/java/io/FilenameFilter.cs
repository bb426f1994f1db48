using System;
using Caffeine;
using Caffeine.Jni;

namespace java.io {
  /// <summary>
  /// Java interface java.io.FilenameFilter; FilenameFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FilenameFilter {
    bool accept(File arg0, java.lang.String arg1);
  }
}
