/*
 * Reads, writes, sizes, lists and deletes a file's named user-defined attributes, passing values
 * through ByteBuffers.
 */
using System;
using System.Collections.Generic;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.UserDefinedFileAttributeView; UserDefinedFileAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface UserDefinedFileAttributeView : global::java.nio.file.attribute.FileAttributeView {
    java.lang.String name();
    int size(java.lang.String arg0);
    /// <summary>
    /// In Java, read and write return the number of bytes moved, starting at the buffer's position.
    /// </summary>
    int write(java.lang.String arg0, java.nio.ByteBuffer arg1);
    java.util.List list();
    void delete(java.lang.String arg0);
    int read(java.lang.String arg0, java.nio.ByteBuffer arg1);
  }
}
