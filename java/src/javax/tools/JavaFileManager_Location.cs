namespace javax.tools {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.tools.JavaFileManager.Location; JavaFileManager_LocationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface JavaFileManager_Location {
    global::java.lang.String getName();
    bool isOutputLocation();
  }
}
