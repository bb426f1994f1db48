/*
 * Declares a JDBC statement. A SQL string goes to execute, executeQuery or executeUpdate, or is
 * queued with addBatch. Results are then read through getResultSet, getUpdateCount and
 * getMoreResults. Settings such as fetch size, maximum rows and query timeout apply to the
 * executions that follow them.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Statement; StatementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Statement : global::java.sql.Wrapper, global::java.lang.AutoCloseable {
    void close();
    Connection getConnection();
    /// <summary>
    /// Returns true when the first result is a result set, and false when it is an update count or
    /// there is no result. The caller then reads it with getResultSet or getUpdateCount.
    /// </summary>
    bool execute(java.lang.String arg0);
    bool execute(java.lang.String arg0, java.lang.String[] arg1);
    /// <summary>
    /// The int is a flag that asks for generated keys, which are read afterwards through
    /// getGeneratedKeys. The int[] and String[] overloads name the key columns by index or by name
    /// instead.
    /// </summary>
    bool execute(java.lang.String arg0, int arg1);
    bool execute(java.lang.String arg0, int[] arg1);
    bool isClosed();
    void cancel();
    SQLWarning getWarnings();
    void clearWarnings();
    int getFetchSize();
    int getMaxRows();
    void setEscapeProcessing(bool arg0);
    void setMaxFieldSize(int arg0);
    void setMaxRows(int arg0);
    void setQueryTimeout(int arg0);
    int getMaxFieldSize();
    int getQueryTimeout();
    int getFetchDirection();
    void setFetchDirection(int arg0);
    void setFetchSize(int arg0);
    ResultSet executeQuery(java.lang.String arg0);
    int executeUpdate(java.lang.String arg0, int arg1);
    int executeUpdate(java.lang.String arg0, int[] arg1);
    int executeUpdate(java.lang.String arg0);
    int executeUpdate(java.lang.String arg0, java.lang.String[] arg1);
    ResultSet getResultSet();
    void addBatch(java.lang.String arg0);
    void clearBatch();
    void closeOnCompletion();
    /// <summary>
    /// Runs the statements queued by addBatch and returns one update count per statement, in the
    /// order they were added. clearBatch empties the queue without running it.
    /// </summary>
    int[] executeBatch();
    ResultSet getGeneratedKeys();
    bool getMoreResults(int arg0);
    bool getMoreResults();
    int getResultSetConcurrency();
    int getResultSetHoldability();
    int getResultSetType();
    /// <summary>
    /// Returns -1 when the current result is a result set or no results remain, and that is how a
    /// loop over getMoreResults knows to stop.
    /// </summary>
    int getUpdateCount();
    bool isCloseOnCompletion();
    bool isPoolable();
    void setCursorName(java.lang.String arg0);
    void setPoolable(bool arg0);
    java.lang.Object unwrap(java.lang.Class arg0);
    bool isWrapperFor(java.lang.Class arg0);
  }
}
