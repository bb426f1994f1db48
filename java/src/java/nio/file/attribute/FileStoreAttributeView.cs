namespace java.nio.file.attribute {
  using System ;
  using Caffeine.Jni ;
  /// <summary>
  /// Java interface java.nio.file.attribute.FileStoreAttributeView; FileStoreAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileStoreAttributeView : global::java.nio.file.attribute.AttributeView {
    java.lang.String name();
  }
}
