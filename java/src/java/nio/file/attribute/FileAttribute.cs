using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.FileAttribute; FileAttributeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileAttribute {
    java.lang.String name();
    java.lang.Object value();
  }
}
