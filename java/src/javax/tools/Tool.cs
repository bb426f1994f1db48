using System;
using Caffeine.Jni;

namespace javax.tools {
  /// <summary>
  /// Java interface javax.tools.Tool; ToolJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Tool {
    int run(java.io.InputStream arg0, java.io.OutputStream arg1, java.io.OutputStream arg2, java.lang.String[] arg3);
    java.util.Set getSourceVersions();
  }
}
