/*
 * Declares a directory stream whose operations take paths relative to the open directory. Opening,
 * deleting, moving entries and getting attribute views all resolve against that one handle.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.SecureDirectoryStream; SecureDirectoryStreamJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SecureDirectoryStream : global::java.nio.file.DirectoryStream {
    SecureDirectoryStream newDirectoryStream(java.lang.Object arg0, LinkOption[] arg1);
    /// <summary>
    /// Moves entry arg0 of this directory to name arg2 in the directory that arg1 has open.
    /// </summary>
    void move(java.lang.Object arg0, SecureDirectoryStream arg1, java.lang.Object arg2);
    java.nio.file.attribute.FileAttributeView getFileAttributeView(java.lang.Class arg0);
    java.nio.file.attribute.FileAttributeView getFileAttributeView(java.lang.Object arg0, java.lang.Class arg1, LinkOption[] arg2);
    java.nio.channels.SeekableByteChannel newByteChannel(java.lang.Object arg0, java.util.Set arg1, java.nio.file.attribute.FileAttribute[] arg2);
    void deleteDirectory(java.lang.Object arg0);
    void deleteFile(java.lang.Object arg0);
    java.util.Iterator iterator();
    void close();
  }
}
