/*
 * Reads the attributes of a structured SQL value in order, and each read call takes the next
 * attribute. wasNull reports whether the value just read was SQL NULL.
 */
using System;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.SQLInput; SQLInputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SQLInput {
    java.lang.Object readObject();
    int readInt();
    byte[] readBytes();
    float readFloat();
    bool readBoolean();
    sbyte readByte();
    double readDouble();
    long readLong();
    short readShort();
    java.sql.Array readArray();
    java.lang.String readString();
    java.sql.Ref readRef();
    /// <summary>
    /// Call this right after a read, because a primitive read such as readInt gives 0 for SQL NULL.
    /// Only wasNull tells NULL apart from a real zero.
    /// </summary>
    bool wasNull();
    java.io.InputStream readAsciiStream();
    java.math.BigDecimal readBigDecimal();
    java.io.InputStream readBinaryStream();
    java.sql.Blob readBlob();
    java.io.Reader readCharacterStream();
    java.sql.Clob readClob();
    java.sql.Date readDate();
    java.sql.NClob readNClob();
    java.lang.String readNString();
    java.sql.RowId readRowId();
    java.sql.SQLXML readSQLXML();
    java.sql.Time readTime();
    java.sql.Timestamp readTimestamp();
    java.net.URL readURL();
  }
}
