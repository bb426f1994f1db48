/*
 * Declares the managed view of a Java database connection, extending the Wrapper and AutoCloseable
 * interfaces so a proxy can be closed and unwrapped like its Java counterpart. Each member mirrors
 * one Java method, with Java primitives as System.Boolean and System.Int32 and object values as
 * proxy types. Overloads differ only by their parameters, as on the Java side.
 */
using System;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Connection; ConnectionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Connection : global::java.sql.Wrapper, global::java.lang.AutoCloseable {
    void setReadOnly( System.Boolean arg0);
    void close();
    System.Boolean isReadOnly();
    void abort( java.util.concurrent.Executor arg0);
    /// <summary>
    /// The int is a timeout in seconds; 0 means no timeout.
    /// </summary>
    System.Boolean isValid( System.Int32 arg0);
    System.Boolean isClosed();
    /// <summary>
    /// Only meaningful when auto-commit is off; with it on, each statement commits by itself.
    /// </summary>
    void commit();
    java.lang.String getSchema();
    void setSchema( java.lang.String arg0);
    SQLWarning getWarnings();
    void setCatalog( java.lang.String arg0);
    java.lang.String getCatalog();
    void clearWarnings();
    System.Int32 getHoldability();
    DatabaseMetaData getMetaData();
    java.util.Map getTypeMap();
    void rollback();
    /// <summary>
    /// Undoes work done after the given savepoint, leaving earlier work in place.
    /// </summary>
    void rollback( Savepoint arg0);
    void setTransactionIsolation( System.Int32 arg0);
    void setTypeMap( java.util.Map arg0);
    System.Int32 getTransactionIsolation();
    Array createArrayOf( java.lang.String arg0, java.lang.Object[] arg1);
    Blob createBlob();
    Clob createClob();
    NClob createNClob();
    SQLXML createSQLXML();
    Statement createStatement();
    /// <summary>
    /// The three ints are result set type, concurrency and holdability, in that order; the two-int
    /// overload omits holdability.
    /// </summary>
    Statement createStatement( System.Int32 arg0, System.Int32 arg1, System.Int32 arg2);
    Statement createStatement( System.Int32 arg0, System.Int32 arg1);
    Struct createStruct( java.lang.String arg0, java.lang.Object[] arg1);
    System.Boolean getAutoCommit();
    java.lang.String getClientInfo( java.lang.String arg0);
    java.util.Properties getClientInfo();
    System.Int32 getNetworkTimeout();
    java.lang.String nativeSQL( java.lang.String arg0);
    CallableStatement prepareCall( java.lang.String arg0);
    CallableStatement prepareCall( java.lang.String arg0, System.Int32 arg1, System.Int32 arg2, System.Int32 arg3);
    CallableStatement prepareCall( java.lang.String arg0, System.Int32 arg1, System.Int32 arg2);
    PreparedStatement prepareStatement( java.lang.String arg0);
    PreparedStatement prepareStatement( java.lang.String arg0, System.Int32 arg1, System.Int32 arg2);
    PreparedStatement prepareStatement( java.lang.String arg0, System.Int32[] arg1);
    PreparedStatement prepareStatement( java.lang.String arg0, java.lang.String[] arg1);
    PreparedStatement prepareStatement( java.lang.String arg0, System.Int32 arg1, System.Int32 arg2, System.Int32 arg3);
    /// <summary>
    /// The int tells the driver whether to return generated keys; the array overloads name the key
    /// columns by index or by name.
    /// </summary>
    PreparedStatement prepareStatement( java.lang.String arg0, System.Int32 arg1);
    void releaseSavepoint( Savepoint arg0);
    void setAutoCommit( System.Boolean arg0);
    void setClientInfo( java.lang.String arg0, java.lang.String arg1);
    void setClientInfo( java.util.Properties arg0);
    void setHoldability( System.Int32 arg0);
    /// <summary>
    /// The int is a timeout in milliseconds.
    /// </summary>
    void setNetworkTimeout( java.util.concurrent.Executor arg0, System.Int32 arg1);
    Savepoint setSavepoint();
    Savepoint setSavepoint( java.lang.String arg0);
    java.lang.Object unwrap( java.lang.Class arg0);
    System.Boolean isWrapperFor( java.lang.Class arg0);
  }
}
