/*
 * Declares the SQL binary large object contract, where byte positions count from 1.
 */
using Caffeine.Jni;
using java.io;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Blob; BlobJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Blob {
    byte[] getBytes(long arg0, int arg1);
    long length();
    long position(byte[] arg0, long arg1);
    long position(Blob arg0, long arg1);
    void truncate(long arg0);
    /// <summary>
    /// Writes arg3 bytes from arg1, starting at offset arg2, into the Blob at position arg0, and
    /// returns the count written.
    /// </summary>
    int setBytes(long arg0, byte[] arg1, int arg2, int arg3);
    int setBytes(long arg0, byte[] arg1);
    void free();
    InputStream getBinaryStream(long arg0, long arg1);
    InputStream getBinaryStream();
    OutputStream setBinaryStream(long arg0);
  }
}
