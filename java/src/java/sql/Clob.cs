/*
 * Declares the Java character large object contract as a .NET interface, keeping Java's long
 * offsets as C# long and returning readers, writers and streams as java.io wrapper types.
 */
using java.io;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Clob; ClobJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Clob {
    long length();
    /// <summary>
    /// The two position overloads differ only in what is searched for: another Clob or a string.
    /// </summary>
    long position(java.sql.Clob arg0, long arg1);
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
    java.lang.String getSubString(long arg0, int arg1);
  }
}
