/*
 * Wraps a Java object that implements java.sql.Statement and forwards each JDBC call to it through
 * JNI. The static constructor runs once and resolves the Statement interface and one method handle
 * per Java method, looked up by name and JNI type descriptor. These handles are shared by every
 * instance. Each instance method invokes its handle on the wrapped reference, passes its arguments
 * straight through, and returns the result. Object results are wrapped in C# proxy types such as
 * ConnectionJNIImpl or ResultSetJNIImpl. The wrapped reference is the only state an instance
 * holds.
 */
using System;

using Caffeine;
using Caffeine.Jni;

namespace java.sql
{
    /// <summary>
    /// Proxy for one Java Statement. All behaviour lives on the Java side, so closing, batching and
    /// cancellation follow whatever the underlying driver object does.
    /// </summary>
    public sealed class StatementJNIImpl : java.lang.Object, Statement
    {
        /// <summary>
        /// Option for getMoreResults(int). The value 1 is also used by RETURN_GENERATED_KEYS, so
        /// its meaning depends on which method receives it. The new modifier hides any same-named
        /// member inherited from the base.
        /// </summary>
        public static readonly new int CLOSE_CURRENT_RESULT = 1;

        public static readonly new int KEEP_CURRENT_RESULT = 2;

        public static readonly new int CLOSE_ALL_RESULTS = 3;

        /// <summary>
        /// Marker that executeBatch can place in its result array when a command succeeded but the
        /// driver reported no row count.
        /// </summary>
        public static readonly new int SUCCESS_NO_INFO = -2;

        /// <summary>
        /// Marker in the executeBatch result array for a command that failed. It is negative, so it
        /// cannot be confused with a row count.
        /// </summary>
        public static readonly new int EXECUTE_FAILED = -3;

        public static readonly new int RETURN_GENERATED_KEYS = 1;

        public static readonly new int NO_GENERATED_KEYS = 2;



        /// <summary>
        /// Adopts an existing Java reference. The expected reference is a java.sql.Statement, since
        /// every handle below was resolved against that interface.
        /// </summary>
        public StatementJNIImpl(JObject other)
            : base(other)
        {
        }

        /// <summary>
        /// Runs once before the first use of the type. If any lookup here throws, the type fails to
        /// initialise, and every later access to it throws as well.
        /// </summary>
        static StatementJNIImpl()
        {
            // Handles are resolved on the interface, not on a driver class, so one set of handles
            // serves any driver's Statement object.
            clazz = JClass.ForName("java/sql/Statement");
            close_mid0 = clazz.GetMethod("close", "()V");
            getConnection_mid1 = clazz.GetMethod("getConnection", "()Ljava/sql/Connection;");
            // Each overload is told apart only by its descriptor. For example,
            // "(Ljava/lang/String;I)Z" takes a String and an int and returns a boolean, while "[I"
            // in the next lines means an int array.
            execute_mid2 = clazz.GetMethod("execute", "(Ljava/lang/String;)Z");
            execute_mid3 = clazz.GetMethod("execute", "(Ljava/lang/String;[Ljava/lang/String;)Z");
            execute_mid4 = clazz.GetMethod("execute", "(Ljava/lang/String;I)Z");
            execute_mid5 = clazz.GetMethod("execute", "(Ljava/lang/String;[I)Z");
            isClosed_mid6 = clazz.GetMethod("isClosed", "()Z");
            cancel_mid7 = clazz.GetMethod("cancel", "()V");
            getWarnings_mid8 = clazz.GetMethod("getWarnings", "()Ljava/sql/SQLWarning;");
            clearWarnings_mid9 = clazz.GetMethod("clearWarnings", "()V");
            getFetchSize_mid10 = clazz.GetMethod("getFetchSize", "()I");
            getMaxRows_mid11 = clazz.GetMethod("getMaxRows", "()I");
            setEscapeProcessing_mid12 = clazz.GetMethod("setEscapeProcessing", "(Z)V");
            setMaxFieldSize_mid13 = clazz.GetMethod("setMaxFieldSize", "(I)V");
            setMaxRows_mid14 = clazz.GetMethod("setMaxRows", "(I)V");
            setQueryTimeout_mid15 = clazz.GetMethod("setQueryTimeout", "(I)V");
            getMaxFieldSize_mid16 = clazz.GetMethod("getMaxFieldSize", "()I");
            getQueryTimeout_mid17 = clazz.GetMethod("getQueryTimeout", "()I");
            getFetchDirection_mid18 = clazz.GetMethod("getFetchDirection", "()I");
            setFetchDirection_mid19 = clazz.GetMethod("setFetchDirection", "(I)V");
            setFetchSize_mid20 = clazz.GetMethod("setFetchSize", "(I)V");
            executeQuery_mid21 = clazz.GetMethod("executeQuery", "(Ljava/lang/String;)Ljava/sql/ResultSet;");
            executeUpdate_mid22 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;I)I");
            executeUpdate_mid23 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;[I)I");
            executeUpdate_mid24 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;)I");
            executeUpdate_mid25 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;[Ljava/lang/String;)I");
            getResultSet_mid26 = clazz.GetMethod("getResultSet", "()Ljava/sql/ResultSet;");
            addBatch_mid27 = clazz.GetMethod("addBatch", "(Ljava/lang/String;)V");
            clearBatch_mid28 = clazz.GetMethod("clearBatch", "()V");
            closeOnCompletion_mid29 = clazz.GetMethod("closeOnCompletion", "()V");
            executeBatch_mid30 = clazz.GetMethod("executeBatch", "()[I");
            getGeneratedKeys_mid31 = clazz.GetMethod("getGeneratedKeys", "()Ljava/sql/ResultSet;");
            getMoreResults_mid32 = clazz.GetMethod("getMoreResults", "(I)Z");
            getMoreResults_mid33 = clazz.GetMethod("getMoreResults", "()Z");
            getResultSetConcurrency_mid34 = clazz.GetMethod("getResultSetConcurrency", "()I");
            getResultSetHoldability_mid35 = clazz.GetMethod("getResultSetHoldability", "()I");
            getResultSetType_mid36 = clazz.GetMethod("getResultSetType", "()I");
            getUpdateCount_mid37 = clazz.GetMethod("getUpdateCount", "()I");
            isCloseOnCompletion_mid38 = clazz.GetMethod("isCloseOnCompletion", "()Z");
            isPoolable_mid39 = clazz.GetMethod("isPoolable", "()Z");
            setCursorName_mid40 = clazz.GetMethod("setCursorName", "(Ljava/lang/String;)V");
            setPoolable_mid41 = clazz.GetMethod("setPoolable", "(Z)V");
            unwrap_mid42 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
            isWrapperFor_mid43 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
        }

        /// <summary>
        /// Exposes the resolved interface handle. The new modifier hides the base type's JClass
        /// member.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }



        // Methods
        public void close()
        {
            close_mid0.CallVoid(this);
        }

        public Connection getConnection()
        {
            // A wrapper is always constructed around whatever reference comes back, so callers
            // never receive a C# null here, even when the Java side returned null.
            ConnectionJNIImpl _rc = new ConnectionJNIImpl(getConnection_mid1.CallObject(this));
            return _rc;
        }

        public bool execute(java.lang.String arg0)
        {
            // The Java result is true when the first result is a ResultSet, and false when it is
            // an update count or when there is no result.
            bool _rc = execute_mid2.CallBoolean(this, arg0);
            return _rc;
        }

        public bool execute(java.lang.String arg0, java.lang.String[] arg1)
        {
            // The array names the columns whose generated values the driver should make available.
            bool _rc = execute_mid3.CallBoolean(this, arg0, arg1);
            return _rc;
        }

        public bool execute(java.lang.String arg0, int arg1)
        {
            // The int argument is the generated-keys flag, either RETURN_GENERATED_KEYS or
            // NO_GENERATED_KEYS.
            bool _rc = execute_mid4.CallBoolean(this, arg0, arg1);
            return _rc;
        }

        public bool execute(java.lang.String arg0, int[] arg1)
        {
            // The array holds the indexes of the columns whose generated values should be
            // returned.
            bool _rc = execute_mid5.CallBoolean(this, arg0, arg1);
            return _rc;
        }

        public bool isClosed()
        {
            bool _rc = isClosed_mid6.CallBoolean(this);
            return _rc;
        }

        public void cancel()
        {
            cancel_mid7.CallVoid(this);
        }

        public SQLWarning getWarnings()
        {
            // JDBC returns null when no warnings exist. This line still builds an SQLWarning
            // around that reference, so callers cannot check for null to detect the no-warning
            // case.
            SQLWarning _rc = new SQLWarning(getWarnings_mid8.CallObject(this));
            return _rc;
        }

        public void clearWarnings()
        {
            clearWarnings_mid9.CallVoid(this);
        }

        public int getFetchSize()
        {
            int _rc = getFetchSize_mid10.CallInt(this);
            return _rc;
        }

        public int getMaxRows()
        {
            int _rc = getMaxRows_mid11.CallInt(this);
            return _rc;
        }

        public void setEscapeProcessing(bool arg0)
        {
            setEscapeProcessing_mid12.CallVoid(this, arg0);
        }

        public void setMaxFieldSize(int arg0)
        {
            setMaxFieldSize_mid13.CallVoid(this, arg0);
        }

        public void setMaxRows(int arg0)
        {
            setMaxRows_mid14.CallVoid(this, arg0);
        }

        public void setQueryTimeout(int arg0)
        {
            setQueryTimeout_mid15.CallVoid(this, arg0);
        }

        public int getMaxFieldSize()
        {
            int _rc = getMaxFieldSize_mid16.CallInt(this);
            return _rc;
        }

        public int getQueryTimeout()
        {
            int _rc = getQueryTimeout_mid17.CallInt(this);
            return _rc;
        }

        public int getFetchDirection()
        {
            int _rc = getFetchDirection_mid18.CallInt(this);
            return _rc;
        }

        public void setFetchDirection(int arg0)
        {
            setFetchDirection_mid19.CallVoid(this, arg0);
        }

        public void setFetchSize(int arg0)
        {
            setFetchSize_mid20.CallVoid(this, arg0);
        }

        public ResultSet executeQuery(java.lang.String arg0)
        {
            // Every call produces a new ResultSetJNIImpl, so two calls give two distinct C#
            // wrappers.
            ResultSetJNIImpl _rc = new ResultSetJNIImpl(executeQuery_mid21.CallObject(this, arg0));
            return _rc;
        }

        public int executeUpdate(java.lang.String arg0, int arg1)
        {
            // The int argument is the generated-keys flag, as in execute(String, int). The result
            // is the row count, or 0 for statements that return nothing.
            int _rc = executeUpdate_mid22.CallInt(this, arg0, arg1);
            return _rc;
        }

        public int executeUpdate(java.lang.String arg0, int[] arg1)
        {
            int _rc = executeUpdate_mid23.CallInt(this, arg0, arg1);
            return _rc;
        }

        public int executeUpdate(java.lang.String arg0)
        {
            // Returns the affected row count, or 0 for statements such as DDL that return nothing.
            int _rc = executeUpdate_mid24.CallInt(this, arg0);
            return _rc;
        }

        public int executeUpdate(java.lang.String arg0, java.lang.String[] arg1)
        {
            int _rc = executeUpdate_mid25.CallInt(this, arg0, arg1);
            return _rc;
        }

        public ResultSet getResultSet()
        {
            // This is always a non-null wrapper, even when the current result is an update count
            // or there are no more results.
            ResultSetJNIImpl _rc = new ResultSetJNIImpl(getResultSet_mid26.CallObject(this));
            return _rc;
        }

        public void addBatch(java.lang.String arg0)
        {
            // Commands are queued on the Java object. Nothing runs until executeBatch is called,
            // and clearBatch discards the queue.
            addBatch_mid27.CallVoid(this, arg0);
        }

        public void clearBatch()
        {
            clearBatch_mid28.CallVoid(this);
        }

        public void closeOnCompletion()
        {
            closeOnCompletion_mid29.CallVoid(this);
        }

        public int[] executeBatch()
        {
            // The Java int[] is read through JIntArray. Its Elements value is cast via object to
            // int[], and that cast throws InvalidCastException if the runtime value is not an
            // int[]. Entries are row counts or the markers above. For example, a three-command
            // batch where the driver keeps going after a failure in the middle could return {1,
            // -3, 1}.
            JIntArray _rc = new JIntArray(executeBatch_mid30.CallObject(this));
            return (int[])(object)_rc.Elements;
        }

        public ResultSet getGeneratedKeys()
        {
            // Yields a wrapper around the keys result set. That result set holds rows only when
            // generated keys were requested through one of the overloads with a flag, column
            // indexes or column names.
            ResultSetJNIImpl _rc = new ResultSetJNIImpl(getGeneratedKeys_mid31.CallObject(this));
            return _rc;
        }

        public bool getMoreResults(int arg0)
        {
            // The argument is one of CLOSE_CURRENT_RESULT, KEEP_CURRENT_RESULT or
            // CLOSE_ALL_RESULTS, and it controls what happens to ResultSets that are still open.
            bool _rc = getMoreResults_mid32.CallBoolean(this, arg0);
            return _rc;
        }

        public bool getMoreResults()
        {
            // The no-argument form has a separate handle, because JNI resolves each overload by
            // its own descriptor.
            bool _rc = getMoreResults_mid33.CallBoolean(this);
            return _rc;
        }

        public int getResultSetConcurrency()
        {
            int _rc = getResultSetConcurrency_mid34.CallInt(this);
            return _rc;
        }

        public int getResultSetHoldability()
        {
            int _rc = getResultSetHoldability_mid35.CallInt(this);
            return _rc;
        }

        public int getResultSetType()
        {
            int _rc = getResultSetType_mid36.CallInt(this);
            return _rc;
        }

        public int getUpdateCount()
        {
            // Under JDBC this is -1 when the current result is a ResultSet or when no results
            // remain. It is usually read after execute or getMoreResults.
            int _rc = getUpdateCount_mid37.CallInt(this);
            return _rc;
        }

        public bool isCloseOnCompletion()
        {
            bool _rc = isCloseOnCompletion_mid38.CallBoolean(this);
            return _rc;
        }

        public bool isPoolable()
        {
            bool _rc = isPoolable_mid39.CallBoolean(this);
            return _rc;
        }

        public void setCursorName(java.lang.String arg0)
        {
            setCursorName_mid40.CallVoid(this, arg0);
        }

        public void setPoolable(bool arg0)
        {
            setPoolable_mid41.CallVoid(this, arg0);
        }

        public java.lang.Object unwrap(java.lang.Class arg0)
        {
            // The result is wrapped only as a plain java.lang.Object. To use it through a typed
            // proxy, a caller has to wrap the reference again.
            java.lang.Object _rc = new java.lang.Object(unwrap_mid42.CallObject(this, arg0));
            return _rc;
        }

        public bool isWrapperFor(java.lang.Class arg0)
        {
            bool _rc = isWrapperFor_mid43.CallBoolean(this, arg0);
            return _rc;
        }

        /// <summary>
        /// Interface handle set once in the static constructor and shared by all instances.
        /// </summary>
        private readonly static JClass clazz;

        /// <summary>
        /// Method handles. The numeric suffix follows the lookup order in the static constructor,
        /// and each Java overload gets its own field.
        /// </summary>
        private readonly static JMethod close_mid0;
        private readonly static JMethod getConnection_mid1;
        private readonly static JMethod execute_mid2;
        private readonly static JMethod execute_mid3;
        private readonly static JMethod execute_mid4;
        private readonly static JMethod execute_mid5;
        private readonly static JMethod isClosed_mid6;
        private readonly static JMethod cancel_mid7;
        private readonly static JMethod getWarnings_mid8;
        private readonly static JMethod clearWarnings_mid9;
        private readonly static JMethod getFetchSize_mid10;
        private readonly static JMethod getMaxRows_mid11;
        private readonly static JMethod setEscapeProcessing_mid12;
        private readonly static JMethod setMaxFieldSize_mid13;
        private readonly static JMethod setMaxRows_mid14;
        private readonly static JMethod setQueryTimeout_mid15;
        private readonly static JMethod getMaxFieldSize_mid16;
        private readonly static JMethod getQueryTimeout_mid17;
        private readonly static JMethod getFetchDirection_mid18;
        private readonly static JMethod setFetchDirection_mid19;
        private readonly static JMethod setFetchSize_mid20;
        private readonly static JMethod executeQuery_mid21;
        private readonly static JMethod executeUpdate_mid22;
        private readonly static JMethod executeUpdate_mid23;
        private readonly static JMethod executeUpdate_mid24;
        private readonly static JMethod executeUpdate_mid25;
        private readonly static JMethod getResultSet_mid26;
        private readonly static JMethod addBatch_mid27;
        private readonly static JMethod clearBatch_mid28;
        private readonly static JMethod closeOnCompletion_mid29;
        private readonly static JMethod executeBatch_mid30;
        private readonly static JMethod getGeneratedKeys_mid31;
        private readonly static JMethod getMoreResults_mid32;
        private readonly static JMethod getMoreResults_mid33;
        private readonly static JMethod getResultSetConcurrency_mid34;
        private readonly static JMethod getResultSetHoldability_mid35;
        private readonly static JMethod getResultSetType_mid36;
        private readonly static JMethod getUpdateCount_mid37;
        private readonly static JMethod isCloseOnCompletion_mid38;
        private readonly static JMethod isPoolable_mid39;
        private readonly static JMethod setCursorName_mid40;
        private readonly static JMethod setPoolable_mid41;
        private readonly static JMethod unwrap_mid42;
        private readonly static JMethod isWrapperFor_mid43;
    }
}
