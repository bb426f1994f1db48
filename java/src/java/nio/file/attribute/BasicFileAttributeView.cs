using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.BasicFileAttributeView; BasicFileAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface BasicFileAttributeView : global::java.nio.file.attribute.FileAttributeView {
    global::java.lang.String name();
    BasicFileAttributes readAttributes();
    void setTimes(FileTime arg0, FileTime arg1, FileTime arg2);
  }
}
