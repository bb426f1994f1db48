using java.lang;
using java.nio.file.attribute;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.BasicFileAttributes; BasicFileAttributesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface BasicFileAttributes {
    long size();
    bool isDirectory();
    bool isOther();
    java.nio.file.attribute.FileTime creationTime();
    bool isSymbolicLink();
    java.nio.file.attribute.FileTime lastAccessTime();
    java.nio.file.attribute.FileTime lastModifiedTime();
    java.lang.Object fileKey();
    bool isRegularFile();
  }
}
