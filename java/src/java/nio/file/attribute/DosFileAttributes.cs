/*
 * Adds the four DOS flags to the basic attribute set. The members from size on repeat
 * BasicFileAttributes, so one public method for each signature implements both declarations.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.DosFileAttributes; DosFileAttributesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DosFileAttributes : global::java.nio.file.attribute.BasicFileAttributes {
    bool isReadOnly();
    bool isHidden();
    bool isArchive();
    bool isSystem();
    long size();
    bool isDirectory();
    bool isOther();
    FileTime creationTime();
    bool isSymbolicLink();
    FileTime lastAccessTime();
    FileTime lastModifiedTime();
    java.lang.Object fileKey();
    bool isRegularFile();
  }
}
