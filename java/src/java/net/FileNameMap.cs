using Caffeine.Jni;

namespace java.net {
  /// <summary>
  /// Java interface java.net.FileNameMap; FileNameMapJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileNameMap {
    java.lang.String getContentTypeFor(java.lang.String arg0);
  }
}
