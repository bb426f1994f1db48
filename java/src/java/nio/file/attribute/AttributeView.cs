using System;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.AttributeView; AttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AttributeView {
    java.lang.String name();
  }
}
