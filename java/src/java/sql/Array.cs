/*
 * Declares the SQL array contract. Elements come back either as one Java object through getArray
 * or as rows through getResultSet.
 */
using java.sql;

namespace java.sql {
  using java.util;
  using java.lang;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.sql.Array; ArrayJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Array {
    /// <summary>
    /// arg0 is a 1-based start index and arg1 is a count, so 1 and 3 read the first three elements.
    /// </summary>
    Object getArray(long arg0, int arg1);
    Object getArray(java.util.Map arg0);
    Object getArray();
    Object getArray(long arg0, int arg1, java.util.Map arg2);
    void free();
    int getBaseType();
    java.lang.String getBaseTypeName();
    java.sql.ResultSet getResultSet(long arg0, int arg1);
    java.sql.ResultSet getResultSet(long arg0, int arg1, java.util.Map arg2);
    java.sql.ResultSet getResultSet();
    java.sql.ResultSet getResultSet(java.util.Map arg0);
  }
}
