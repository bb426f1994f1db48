/*
 * Exposes a Java java.sql.Connection object to C# through JNI. The static constructor resolves the
 * interface once and looks up one method ID per Java overload, using the method name and its JNI
 * type descriptor. Each instance method then invokes its cached ID on the wrapped reference.
 * Arguments are passed in an object array in the order the descriptor lists them. Primitive
 * results come back directly, while object results are wrapped in a C# proxy, which is a JNIImpl
 * wrapper when the Java type is an interface. The transaction isolation levels are fixed C#
 * constants rather than values read from the JVM.
 */
using System;
using Caffeine.Jni;
namespace java {
    namespace sql {
        /// <summary>
        /// The class has no constructor that creates a Java object, because java.sql.Connection is
        /// an interface. Every instance therefore wraps a reference that was obtained somewhere
        /// else.
        /// </summary>
        public sealed class ConnectionJNIImpl : java.lang.Object, Connection {
            /// <summary>
            /// This handle is set once in the static constructor. Every method ID below is looked
            /// up through it, and the JClass property returns it.
            /// </summary>
            static readonly JClass clazz;
            /// <summary>
            /// These hold the JDBC isolation levels 0, 1, 2, 4 and 8. They are assigned in C#
            /// rather than fetched from the JVM, so they must keep matching the Java interface's
            /// values. Pass them to setTransactionIsolation and compare them with what
            /// getTransactionIsolation returns.
            /// </summary>
            public static readonly Int32 TRANSACTION_NONE;
            public static readonly Int32 TRANSACTION_READ_UNCOMMITTED;
            public static readonly Int32 TRANSACTION_READ_COMMITTED;
            public static readonly Int32 TRANSACTION_REPEATABLE_READ;
            public static readonly Int32 TRANSACTION_SERIALIZABLE;
            /// <summary>
            /// There is one cached method ID per Java overload. The numeric suffix only keeps the
            /// field names apart, so same-named overloads such as rollback_mid16 and rollback_mid17
            /// are told apart by their descriptors, not by the suffix.
            /// </summary>
            static readonly JMethod setReadOnly_mid0;
            static readonly JMethod close_mid1;
            static readonly JMethod isReadOnly_mid2;
            static readonly JMethod abort_mid3;
            static readonly JMethod isValid_mid4;
            static readonly JMethod isClosed_mid5;
            static readonly JMethod commit_mid6;
            static readonly JMethod getSchema_mid7;
            static readonly JMethod setSchema_mid8;
            static readonly JMethod getWarnings_mid9;
            static readonly JMethod setCatalog_mid10;
            static readonly JMethod getCatalog_mid11;
            static readonly JMethod clearWarnings_mid12;
            static readonly JMethod getHoldability_mid13;
            static readonly JMethod getMetaData_mid14;
            static readonly JMethod getTypeMap_mid15;
            static readonly JMethod rollback_mid16;
            static readonly JMethod rollback_mid17;
            static readonly JMethod setTransactionIsolation_mid18;
            static readonly JMethod setTypeMap_mid19;
            static readonly JMethod getTransactionIsolation_mid20;
            static readonly JMethod createArrayOf_mid21;
            static readonly JMethod createBlob_mid22;
            static readonly JMethod createClob_mid23;
            static readonly JMethod createNClob_mid24;
            static readonly JMethod createSQLXML_mid25;
            static readonly JMethod createStatement_mid26;
            static readonly JMethod createStatement_mid27;
            static readonly JMethod createStatement_mid28;
            static readonly JMethod createStruct_mid29;
            static readonly JMethod getAutoCommit_mid30;
            static readonly JMethod getClientInfo_mid31;
            static readonly JMethod getClientInfo_mid32;
            static readonly JMethod getNetworkTimeout_mid33;
            static readonly JMethod nativeSQL_mid34;
            static readonly JMethod prepareCall_mid35;
            static readonly JMethod prepareCall_mid36;
            static readonly JMethod prepareCall_mid37;
            static readonly JMethod prepareStatement_mid38;
            static readonly JMethod prepareStatement_mid39;
            static readonly JMethod prepareStatement_mid40;
            static readonly JMethod prepareStatement_mid41;
            static readonly JMethod prepareStatement_mid42;
            static readonly JMethod prepareStatement_mid43;
            static readonly JMethod releaseSavepoint_mid44;
            static readonly JMethod setAutoCommit_mid45;
            static readonly JMethod setClientInfo_mid46;
            static readonly JMethod setClientInfo_mid47;
            static readonly JMethod setHoldability_mid48;
            static readonly JMethod setNetworkTimeout_mid49;
            static readonly JMethod setSavepoint_mid50;
            static readonly JMethod setSavepoint_mid51;
            static readonly JMethod unwrap_mid52;
            static readonly JMethod isWrapperFor_mid53;
            /// <summary>
            /// The C# runtime runs this once, before the type is first used, so every readonly
            /// field is filled before any wrapper method can read it.
            /// </summary>
            static ConnectionJNIImpl() {
                TRANSACTION_NONE = 0;
                TRANSACTION_READ_UNCOMMITTED = 1;
                TRANSACTION_READ_COMMITTED = 2;
                TRANSACTION_REPEATABLE_READ = 4;
                TRANSACTION_SERIALIZABLE = 8;
                // The class name uses JNI's slash-separated internal form. It must be resolved
                // before any GetMethod call below, because each of those calls goes through clazz.
                clazz = JClass.ForName("java/sql/Connection");
                // The descriptor lists the parameter types in parentheses and then the return
                // type. "(Z)V" means one boolean parameter and a void return, and "()Z" means no
                // parameters and a boolean return.
                setReadOnly_mid0 = clazz.GetMethod("setReadOnly", "(Z)V");
                close_mid1 = clazz.GetMethod("close", "()V");
                isReadOnly_mid2 = clazz.GetMethod("isReadOnly", "()Z");
                // Object types are written as L, then the slash-separated class name, then a
                // semicolon. Here the single parameter is a java.util.concurrent.Executor.
                abort_mid3 = clazz.GetMethod("abort", "(Ljava/util/concurrent/Executor;)V");
                isValid_mid4 = clazz.GetMethod("isValid", "(I)Z");
                isClosed_mid5 = clazz.GetMethod("isClosed", "()Z");
                commit_mid6 = clazz.GetMethod("commit", "()V");
                getSchema_mid7 = clazz.GetMethod("getSchema", "()Ljava/lang/String;");
                setSchema_mid8 = clazz.GetMethod("setSchema", "(Ljava/lang/String;)V");
                getWarnings_mid9 = clazz.GetMethod("getWarnings", "()Ljava/sql/SQLWarning;");
                setCatalog_mid10 = clazz.GetMethod("setCatalog", "(Ljava/lang/String;)V");
                getCatalog_mid11 = clazz.GetMethod("getCatalog", "()Ljava/lang/String;");
                clearWarnings_mid12 = clazz.GetMethod("clearWarnings", "()V");
                getHoldability_mid13 = clazz.GetMethod("getHoldability", "()I");
                getMetaData_mid14 = clazz.GetMethod("getMetaData", "()Ljava/sql/DatabaseMetaData;");
                getTypeMap_mid15 = clazz.GetMethod("getTypeMap", "()Ljava/util/Map;");
                // Both rollback overloads are looked up separately. "()V" rolls back the whole
                // transaction, while "(Ljava/sql/Savepoint;)V" takes a Savepoint.
                rollback_mid16 = clazz.GetMethod("rollback", "()V");
                rollback_mid17 = clazz.GetMethod("rollback", "(Ljava/sql/Savepoint;)V");
                setTransactionIsolation_mid18 = clazz.GetMethod("setTransactionIsolation", "(I)V");
                setTypeMap_mid19 = clazz.GetMethod("setTypeMap", "(Ljava/util/Map;)V");
                getTransactionIsolation_mid20 = clazz.GetMethod("getTransactionIsolation", "()I");
                // A leading [ marks an array. This overload takes a String followed by an Object
                // array and returns a java.sql.Array.
                createArrayOf_mid21 = clazz.GetMethod("createArrayOf", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/sql/Array;");
                createBlob_mid22 = clazz.GetMethod("createBlob", "()Ljava/sql/Blob;");
                createClob_mid23 = clazz.GetMethod("createClob", "()Ljava/sql/Clob;");
                createNClob_mid24 = clazz.GetMethod("createNClob", "()Ljava/sql/NClob;");
                createSQLXML_mid25 = clazz.GetMethod("createSQLXML", "()Ljava/sql/SQLXML;");
                // The three createStatement overloads differ only in how many int parameters they
                // take: none, three ("III") or two ("II"). Each C# overload below must use the
                // field whose arity matches its own.
                createStatement_mid26 = clazz.GetMethod("createStatement", "()Ljava/sql/Statement;");
                createStatement_mid27 = clazz.GetMethod("createStatement", "(III)Ljava/sql/Statement;");
                createStatement_mid28 = clazz.GetMethod("createStatement", "(II)Ljava/sql/Statement;");
                createStruct_mid29 = clazz.GetMethod("createStruct", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/sql/Struct;");
                getAutoCommit_mid30 = clazz.GetMethod("getAutoCommit", "()Z");
                // The getClientInfo overloads differ in both parameters and return type. One maps
                // a property name to a String, and the other returns the whole Properties object.
                getClientInfo_mid31 = clazz.GetMethod("getClientInfo", "(Ljava/lang/String;)Ljava/lang/String;");
                getClientInfo_mid32 = clazz.GetMethod("getClientInfo", "()Ljava/util/Properties;");
                getNetworkTimeout_mid33 = clazz.GetMethod("getNetworkTimeout", "()I");
                nativeSQL_mid34 = clazz.GetMethod("nativeSQL", "(Ljava/lang/String;)Ljava/lang/String;");
                prepareCall_mid35 = clazz.GetMethod("prepareCall", "(Ljava/lang/String;)Ljava/sql/CallableStatement;");
                prepareCall_mid36 = clazz.GetMethod("prepareCall", "(Ljava/lang/String;III)Ljava/sql/CallableStatement;");
                prepareCall_mid37 = clazz.GetMethod("prepareCall", "(Ljava/lang/String;II)Ljava/sql/CallableStatement;");
                prepareStatement_mid38 = clazz.GetMethod("prepareStatement", "(Ljava/lang/String;)Ljava/sql/PreparedStatement;");
                prepareStatement_mid39 = clazz.GetMethod("prepareStatement", "(Ljava/lang/String;II)Ljava/sql/PreparedStatement;");
                // The overloads in mid40 and mid41 differ only in their array element type: "[I"
                // is an int array of column indexes and "[Ljava/lang/String;" is a String array of
                // column names. mid43 takes a single int flag for generated keys.
                prepareStatement_mid40 = clazz.GetMethod("prepareStatement", "(Ljava/lang/String;[I)Ljava/sql/PreparedStatement;");
                prepareStatement_mid41 = clazz.GetMethod("prepareStatement", "(Ljava/lang/String;[Ljava/lang/String;)Ljava/sql/PreparedStatement;");
                prepareStatement_mid42 = clazz.GetMethod("prepareStatement", "(Ljava/lang/String;III)Ljava/sql/PreparedStatement;");
                prepareStatement_mid43 = clazz.GetMethod("prepareStatement", "(Ljava/lang/String;I)Ljava/sql/PreparedStatement;");
                releaseSavepoint_mid44 = clazz.GetMethod("releaseSavepoint", "(Ljava/sql/Savepoint;)V");
                setAutoCommit_mid45 = clazz.GetMethod("setAutoCommit", "(Z)V");
                setClientInfo_mid46 = clazz.GetMethod("setClientInfo", "(Ljava/lang/String;Ljava/lang/String;)V");
                setClientInfo_mid47 = clazz.GetMethod("setClientInfo", "(Ljava/util/Properties;)V");
                setHoldability_mid48 = clazz.GetMethod("setHoldability", "(I)V");
                setNetworkTimeout_mid49 = clazz.GetMethod("setNetworkTimeout", "(Ljava/util/concurrent/Executor;I)V");
                setSavepoint_mid50 = clazz.GetMethod("setSavepoint", "()Ljava/sql/Savepoint;");
                setSavepoint_mid51 = clazz.GetMethod("setSavepoint", "(Ljava/lang/String;)Ljava/sql/Savepoint;");
                unwrap_mid52 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
                isWrapperFor_mid53 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
            }
            /// <summary>
            /// Wraps a Java reference that already exists, and no Java constructor is called. The
            /// object passed in should implement java.sql.Connection, because every method here
            /// calls Connection methods on it.
            /// </summary>
            public ConnectionJNIImpl(JObject other) : base(other) {}
            /// <summary>
            /// Returns the resolved java/sql/Connection class handle, shared by all instances.
            /// </summary>
            public static JClass JClass {
                get {
                    return clazz;
                }
            }
            /// <summary>
            /// The boolean is boxed into the argument array. CallVoid is used because the
            /// descriptor "(Z)V" returns void.
            /// </summary>
            public void setReadOnly( System.Boolean arg0) {
                 setReadOnly_mid0.CallVoid(this, new object[]{ arg0 });
            }
            public void close() {
                 close_mid1.CallVoid(this, new object[]{ });
            }
            public System.Boolean isReadOnly() {
                // The Call variant must match the descriptor's return type. The code uses
                // CallBoolean for Z, CallInt for I, CallObject for any object type and CallVoid
                // for V.
                System.Boolean __ret = isReadOnly_mid2.CallBoolean(this, new object[]{ });
                return __ret;
            }
            public void abort( java.util.concurrent.Executor arg0) {
                 abort_mid3.CallVoid(this, new object[]{ arg0 });
            }
            public System.Boolean isValid( System.Int32 arg0) {
                System.Boolean __ret = isValid_mid4.CallBoolean(this, new object[]{ arg0 });
                return __ret;
            }
            public System.Boolean isClosed() {
                System.Boolean __ret = isClosed_mid5.CallBoolean(this, new object[]{ });
                return __ret;
            }
            public void commit() {
                 commit_mid6.CallVoid(this, new object[]{ });
            }
            public java.lang.String getSchema() {
                // CallObject returns a raw Java reference, so it is wrapped in the C#
                // java.lang.String proxy before being returned.
                java.lang.String __ret = new java.lang.String(getSchema_mid7.CallObject(this, new object[]{ }));
                return __ret;
            }
            public void setSchema( java.lang.String arg0) {
                 setSchema_mid8.CallVoid(this, new object[]{ arg0 });
            }
            public SQLWarning getWarnings() {
                // SQLWarning is a class, so the reference is wrapped in it directly rather than in
                // a JNIImpl adapter.
                SQLWarning __ret = new SQLWarning(getWarnings_mid9.CallObject(this, new object[]{ }));
                return __ret;
            }
            public void setCatalog( java.lang.String arg0) {
                 setCatalog_mid10.CallVoid(this, new object[]{ arg0 });
            }
            public java.lang.String getCatalog() {
                java.lang.String __ret = new java.lang.String(getCatalog_mid11.CallObject(this, new object[]{ }));
                return __ret;
            }
            public void clearWarnings() {
                 clearWarnings_mid12.CallVoid(this, new object[]{ });
            }
            public System.Int32 getHoldability() {
                System.Int32 __ret = getHoldability_mid13.CallInt(this, new object[]{ });
                return __ret;
            }
            public DatabaseMetaData getMetaData() {
                // DatabaseMetaData is an interface and cannot be constructed, so the returned
                // reference goes into its DatabaseMetaDataJNIImpl wrapper. The same pattern
                // appears wherever an interface type is returned below.
                DatabaseMetaData __ret = new DatabaseMetaDataJNIImpl(getMetaData_mid14.CallObject(this, new object[]{ }));
                return __ret;
            }
            public java.util.Map getTypeMap() {
                // The Java Map comes back wrapped in MapJNIImpl, which keeps the C# return type as
                // the java.util.Map interface.
                java.util.Map __ret = new java.util.MapJNIImpl(getTypeMap_mid15.CallObject(this, new object[]{ }));
                return __ret;
            }
            public void rollback() {
                 rollback_mid16.CallVoid(this, new object[]{ });
            }
            public void rollback( Savepoint arg0) {
                 // The Savepoint wrapper is passed as the single argument of the
                 // "(Ljava/sql/Savepoint;)V" overload, not the no-argument rollback.
                 rollback_mid17.CallVoid(this, new object[]{ arg0 });
            }
            public void setTransactionIsolation( System.Int32 arg0) {
                 // The int is passed through unchanged. For example, TRANSACTION_READ_COMMITTED
                 // reaches Java as 2.
                 setTransactionIsolation_mid18.CallVoid(this, new object[]{ arg0 });
            }
            public void setTypeMap( java.util.Map arg0) {
                 setTypeMap_mid19.CallVoid(this, new object[]{ arg0 });
            }
            public System.Int32 getTransactionIsolation() {
                System.Int32 __ret = getTransactionIsolation_mid20.CallInt(this, new object[]{ });
                return __ret;
            }
            public Array createArrayOf( java.lang.String arg0,  java.lang.Object[] arg1) {
                // The string and the object array go over as two separate entries of the argument
                // array. That order matches "(Ljava/lang/String;[Ljava/lang/Object;)".
                Array __ret = new ArrayJNIImpl(createArrayOf_mid21.CallObject(this, new object[]{ arg0, arg1 }));
                return __ret;
            }
            public Blob createBlob() {
                Blob __ret = new BlobJNIImpl(createBlob_mid22.CallObject(this, new object[]{ }));
                return __ret;
            }
            public Clob createClob() {
                Clob __ret = new ClobJNIImpl(createClob_mid23.CallObject(this, new object[]{ }));
                return __ret;
            }
            public NClob createNClob() {
                NClob __ret = new NClobJNIImpl(createNClob_mid24.CallObject(this, new object[]{ }));
                return __ret;
            }
            public SQLXML createSQLXML() {
                SQLXML __ret = new SQLXMLJNIImpl(createSQLXML_mid25.CallObject(this, new object[]{ }));
                return __ret;
            }
            public Statement createStatement() {
                Statement __ret = new StatementJNIImpl(createStatement_mid26.CallObject(this, new object[]{ }));
                return __ret;
            }
            public Statement createStatement( System.Int32 arg0,  System.Int32 arg1,  System.Int32 arg2) {
                // The three ints are passed in order to the "(III)" overload. In JDBC they are the
                // result set type, concurrency and holdability.
                Statement __ret = new StatementJNIImpl(createStatement_mid27.CallObject(this, new object[]{ arg0, arg1, arg2 }));
                return __ret;
            }
            public Statement createStatement( System.Int32 arg0,  System.Int32 arg1) {
                // This two-int overload uses mid28 ("(II)"), not mid27. Swapping the two fields
                // would pair the wrong argument count with a method ID.
                Statement __ret = new StatementJNIImpl(createStatement_mid28.CallObject(this, new object[]{ arg0, arg1 }));
                return __ret;
            }
            public Struct createStruct( java.lang.String arg0,  java.lang.Object[] arg1) {
                Struct __ret = new StructJNIImpl(createStruct_mid29.CallObject(this, new object[]{ arg0, arg1 }));
                return __ret;
            }
            public System.Boolean getAutoCommit() {
                System.Boolean __ret = getAutoCommit_mid30.CallBoolean(this, new object[]{ });
                return __ret;
            }
            public java.lang.String getClientInfo( java.lang.String arg0) {
                // Looks up a single client-info property by name and wraps the Java String that
                // comes back.
                java.lang.String __ret = new java.lang.String(getClientInfo_mid31.CallObject(this, new object[]{ arg0 }));
                return __ret;
            }
            public java.util.Properties getClientInfo() {
                // Properties is a concrete class, so the result is wrapped in java.util.Properties
                // itself rather than in a JNIImpl adapter.
                java.util.Properties __ret = new java.util.Properties(getClientInfo_mid32.CallObject(this, new object[]{ }));
                return __ret;
            }
            public System.Int32 getNetworkTimeout() {
                // Returns the int from Java unchanged. In JDBC this value is in milliseconds.
                System.Int32 __ret = getNetworkTimeout_mid33.CallInt(this, new object[]{ });
                return __ret;
            }
            public java.lang.String nativeSQL( java.lang.String arg0) {
                java.lang.String __ret = new java.lang.String(nativeSQL_mid34.CallObject(this, new object[]{ arg0 }));
                return __ret;
            }
            public CallableStatement prepareCall( java.lang.String arg0) {
                CallableStatement __ret = new CallableStatementJNIImpl(prepareCall_mid35.CallObject(this, new object[]{ arg0 }));
                return __ret;
            }
            public CallableStatement prepareCall( java.lang.String arg0,  System.Int32 arg1,  System.Int32 arg2,  System.Int32 arg3) {
                // The SQL string comes first, followed by three ints, matching
                // "(Ljava/lang/String;III)". The result is wrapped in CallableStatementJNIImpl.
                CallableStatement __ret = new CallableStatementJNIImpl(prepareCall_mid36.CallObject(this, new object[]{ arg0, arg1, arg2, arg3 }));
                return __ret;
            }
            public CallableStatement prepareCall( java.lang.String arg0,  System.Int32 arg1,  System.Int32 arg2) {
                // Uses the "(Ljava/lang/String;II)" overload in mid37. Argument count and field
                // must stay paired.
                CallableStatement __ret = new CallableStatementJNIImpl(prepareCall_mid37.CallObject(this, new object[]{ arg0, arg1, arg2 }));
                return __ret;
            }
            public PreparedStatement prepareStatement( java.lang.String arg0) {
                PreparedStatement __ret = new PreparedStatementJNIImpl(prepareStatement_mid38.CallObject(this, new object[]{ arg0 }));
                return __ret;
            }
            public PreparedStatement prepareStatement( java.lang.String arg0,  System.Int32 arg1,  System.Int32 arg2) {
                // Passes the SQL and two ints to mid39 ("(Ljava/lang/String;II)"). In JDBC these
                // are the result set type and concurrency.
                PreparedStatement __ret = new PreparedStatementJNIImpl(prepareStatement_mid39.CallObject(this, new object[]{ arg0, arg1, arg2 }));
                return __ret;
            }
            public PreparedStatement prepareStatement( java.lang.String arg0,  System.Int32[] arg1) {
                // The Int32 array travels as one argument entry next to the SQL. This targets the
                // "[I" overload.
                PreparedStatement __ret = new PreparedStatementJNIImpl(prepareStatement_mid40.CallObject(this, new object[]{ arg0, arg1 }));
                return __ret;
            }
            public PreparedStatement prepareStatement( java.lang.String arg0,  java.lang.String[] arg1) {
                // C# picks this overload over the Int32[] one by the static array type. The call
                // then goes to mid41, the "[Ljava/lang/String;" overload.
                PreparedStatement __ret = new PreparedStatementJNIImpl(prepareStatement_mid41.CallObject(this, new object[]{ arg0, arg1 }));
                return __ret;
            }
            public PreparedStatement prepareStatement( java.lang.String arg0,  System.Int32 arg1,  System.Int32 arg2,  System.Int32 arg3) {
                // Passes the SQL and three ints to mid42 ("(Ljava/lang/String;III)"), the
                // four-argument prepareStatement.
                PreparedStatement __ret = new PreparedStatementJNIImpl(prepareStatement_mid42.CallObject(this, new object[]{ arg0, arg1, arg2, arg3 }));
                return __ret;
            }
            public PreparedStatement prepareStatement( java.lang.String arg0,  System.Int32 arg1) {
                // The single int goes to mid43 ("(Ljava/lang/String;I)"), not to any of the array
                // overloads.
                PreparedStatement __ret = new PreparedStatementJNIImpl(prepareStatement_mid43.CallObject(this, new object[]{ arg0, arg1 }));
                return __ret;
            }
            public void releaseSavepoint( Savepoint arg0) {
                 // Passes the Savepoint to Java's releaseSavepoint. Nothing is returned, so
                 // CallVoid is used.
                 releaseSavepoint_mid44.CallVoid(this, new object[]{ arg0 });
            }
            public void setAutoCommit( System.Boolean arg0) {
                 setAutoCommit_mid45.CallVoid(this, new object[]{ arg0 });
            }
            public void setClientInfo( java.lang.String arg0,  java.lang.String arg1) {
                 setClientInfo_mid46.CallVoid(this, new object[]{ arg0, arg1 });
            }
            public void setClientInfo( java.util.Properties arg0) {
                 setClientInfo_mid47.CallVoid(this, new object[]{ arg0 });
            }
            public void setHoldability( System.Int32 arg0) {
                 // The holdability int is passed through unchanged to the "(I)V" method.
                 setHoldability_mid48.CallVoid(this, new object[]{ arg0 });
            }
            public void setNetworkTimeout( java.util.concurrent.Executor arg0,  System.Int32 arg1) {
                 // The argument order must match "(Ljava/util/concurrent/Executor;I)V": the
                 // Executor first, then the timeout, which JDBC gives in milliseconds.
                 setNetworkTimeout_mid49.CallVoid(this, new object[]{ arg0, arg1 });
            }
            public Savepoint setSavepoint() {
                // Savepoint is an interface, so the returned reference is wrapped in
                // SavepointJNIImpl. The named overload below does the same.
                Savepoint __ret = new SavepointJNIImpl(setSavepoint_mid50.CallObject(this, new object[]{ }));
                return __ret;
            }
            public Savepoint setSavepoint( java.lang.String arg0) {
                Savepoint __ret = new SavepointJNIImpl(setSavepoint_mid51.CallObject(this, new object[]{ arg0 }));
                return __ret;
            }
            public java.lang.Object unwrap( java.lang.Class arg0) {
                // Whatever class arg0 names, the result is wrapped as a plain java.lang.Object.
                // Callers need their own wrapper to reach the specific type.
                java.lang.Object __ret = new java.lang.Object(unwrap_mid52.CallObject(this, new object[]{ arg0 }));
                return __ret;
            }
            public System.Boolean isWrapperFor( java.lang.Class arg0) {
                // Passes the class wrapper to Java and returns the boolean result directly.
                System.Boolean __ret = isWrapperFor_mid53.CallBoolean(this, new object[]{ arg0 });
                return __ret;
            }
        }
    }
}
