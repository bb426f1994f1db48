/*
 * Adds POSIX group and permission setters to the basic and owner views. The other members repeat
 * those parents' declarations.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.PosixFileAttributeView; PosixFileAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PosixFileAttributeView : global::java.nio.file.attribute.BasicFileAttributeView, global::java.nio.file.attribute.FileOwnerAttributeView {
    java.lang.String name();
    void setGroup(GroupPrincipal arg0);
    BasicFileAttributes readAttributes();
    void setPermissions(java.util.Set arg0);
    /// <summary>
    /// In Java a null argument leaves that time unchanged; the order is last-modified, last-access,
    /// creation.
    /// </summary>
    void setTimes(FileTime arg0, FileTime arg1, FileTime arg2);
    UserPrincipal getOwner();
    void setOwner(UserPrincipal arg0);
  }
}
