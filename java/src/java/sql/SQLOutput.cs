/*
 * Writes the attributes of a structured SQL value in order and is the counterpart of the SQLInput
 * reads. An SQLData writeSQL must call these in the same sequence in which its readSQL consumed
 * them.
 */
using System;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.SQLOutput; SQLOutputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SQLOutput {
    /// <summary>
    /// Takes an SQLData rather than any object, so a nested structured value is written through its
    /// own writeSQL.
    /// </summary>
    void writeObject(SQLData arg0);
    void writeInt(int arg0);
    void writeBytes(byte[] arg0);
    void writeFloat(float arg0);
    /// <summary>
    /// Array resolves to java.sql.Array rather than System.Array. Members of the enclosing java.sql
    /// namespace are found before the types brought in by the file's using directives.
    /// </summary>
    void writeArray(Array arg0);
    void writeString(java.lang.String arg0);
    void writeBoolean(bool arg0);
    void writeByte(byte arg0);
    void writeDouble(double arg0);
    void writeLong(long arg0);
    void writeShort(short arg0);
    void writeRef(Ref arg0);
    void writeBigDecimal(java.math.BigDecimal arg0);
    void writeAsciiStream(java.io.InputStream arg0);
    void writeBinaryStream(java.io.InputStream arg0);
    void writeBlob(Blob arg0);
    void writeCharacterStream(java.io.Reader arg0);
    void writeClob(Clob arg0);
    /// <summary>
    /// By the same lookup rule, Date here is java.sql.Date, not java.util.Date.
    /// </summary>
    void writeDate(Date arg0);
    void writeNClob(NClob arg0);
    void writeNString(java.lang.String arg0);
    void writeRowId(RowId arg0);
    void writeSQLXML(SQLXML arg0);
    void writeStruct(Struct arg0);
    void writeTime(Time arg0);
    void writeTimestamp(Timestamp arg0);
    void writeURL(java.net.URL arg0);
  }
}
