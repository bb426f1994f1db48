using java.lang;
using java.nio.file.attribute;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.FileAttributeView; FileAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileAttributeView : global::java.nio.file.attribute.AttributeView {
    java.lang.String name();
  }
}
