/*
 * Declares the .NET side of JDBC column metadata for a result set. Each per-column member takes a
 * column index, which in JDBC counts from 1, and returns one property of that column.
 * getColumnCount gives the upper bound for those indexes.
 */
using System;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.ResultSetMetaData; ResultSetMetaDataJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ResultSetMetaData : global::java.sql.Wrapper {
    bool isReadOnly(int arg0);
    bool isWritable(int arg0);
    int getPrecision(int arg0);
    /// <summary>
    /// With n columns, valid indexes for the other members run from 1 to n, so a count of 3 allows
    /// 1, 2 and 3.
    /// </summary>
    int getColumnCount();
    java.lang.String getColumnName(int arg0);
    bool isSigned(int arg0);
    int getScale(int arg0);
    /// <summary>
    /// Returns an int code rather than a bool because JDBC also has a value for unknown
    /// nullability.
    /// </summary>
    int isNullable(int arg0);
    bool isCaseSensitive(int arg0);
    java.lang.String getCatalogName(int arg0);
    int getColumnDisplaySize(int arg0);
    java.lang.String getColumnLabel(int arg0);
    int getColumnType(int arg0);
    java.lang.String getColumnTypeName(int arg0);
    java.lang.String getSchemaName(int arg0);
    java.lang.String getTableName(int arg0);
    bool isAutoIncrement(int arg0);
    bool isCurrency(int arg0);
    bool isSearchable(int arg0);
    java.lang.String getColumnClassName(int arg0);
    bool isDefinitelyWritable(int arg0);
    /// <summary>
    /// These repeat the Wrapper members with the same signatures, so one public method in an
    /// implementer serves both.
    /// </summary>
    java.lang.Object unwrap(java.lang.Class arg0);
    bool isWrapperFor(java.lang.Class arg0);
  }
}
