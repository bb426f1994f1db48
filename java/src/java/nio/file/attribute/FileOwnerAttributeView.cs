namespace java.nio.file.attribute {
  using global::System;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.nio.file.attribute.FileOwnerAttributeView; FileOwnerAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileOwnerAttributeView : global::java.nio.file.attribute.FileAttributeView {
    global::java.lang.String name();
    global::java.nio.file.attribute.UserPrincipal getOwner();
    void setOwner(global::java.nio.file.attribute.UserPrincipal arg0);
  }
}
