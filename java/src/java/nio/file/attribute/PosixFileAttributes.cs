/*
 * Extends the basic attribute set with owner, group and permissions. From size on, every member
 * repeats a BasicFileAttributes declaration, which one public method satisfies for both.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.PosixFileAttributes; PosixFileAttributesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PosixFileAttributes : global::java.nio.file.attribute.BasicFileAttributes {
    GroupPrincipal group();
    java.util.Set permissions();
    UserPrincipal owner();
    /// <summary>
    /// System.Int64 and System.Boolean are long and bool, so these signatures match the base ones.
    /// </summary>
    System.Int64 size();
    System.Boolean isDirectory();
    System.Boolean isOther();
    FileTime creationTime();
    System.Boolean isSymbolicLink();
    FileTime lastAccessTime();
    FileTime lastModifiedTime();
    java.lang.Object fileKey();
    System.Boolean isRegularFile();
  }
}
