/*
 * Declares the national character large object contract. It adds no members and declares again the
 * same thirteen methods that ClobJNIImpl forwards.
 */
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.NClob; NClobJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NClob : global::java.sql.Clob {
    long length();
    long position(Clob arg0, long arg1);
    long position(java.lang.String arg0, long arg1);
    void truncate(long arg0);
    java.io.Reader getCharacterStream(long arg0, long arg1);
    java.io.Reader getCharacterStream();
    java.io.Writer setCharacterStream(long arg0);
    void free();
    java.io.InputStream getAsciiStream();
    java.io.OutputStream setAsciiStream(long arg0);
    int setString(long arg0, java.lang.String arg1);
    int setString(long arg0, java.lang.String arg1, int arg2, int arg3);
    /// <summary>
    /// Positions start at 1, so 1 and 5 return the first five characters.
    /// </summary>
    java.lang.String getSubString(long arg0, int arg1);
  }
}
