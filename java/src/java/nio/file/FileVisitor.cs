/*
 * Declares the callbacks of a Java file-tree walk: one before and one after each directory, one
 * for each file, and one for each entry that can't be read.
 */
using System;
using System.Reflection;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.FileVisitor; FileVisitorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileVisitor {
    /// <summary>
    /// As in Java, arg1 is null when the directory's entries were walked without error.
    /// </summary>
    java.nio.file.FileVisitResult postVisitDirectory(java.lang.Object arg0, java.io.IOException arg1);
    java.nio.file.FileVisitResult preVisitDirectory(java.lang.Object arg0, java.nio.file.attribute.BasicFileAttributes arg1);
    java.nio.file.FileVisitResult visitFile(java.lang.Object arg0, java.nio.file.attribute.BasicFileAttributes arg1);
    java.nio.file.FileVisitResult visitFileFailed(java.lang.Object arg0, java.io.IOException arg1);
  }
}
