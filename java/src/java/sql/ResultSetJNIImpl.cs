/*
 * Exposes a Java java.sql.ResultSet object, reached through JNI, as a C# ResultSet by forwarding
 * each ResultSet method to the matching Java method. A static constructor resolves the Java
 * interface once and caches one method ID per Java overload, each picked by name plus JNI type
 * descriptor. Instances hold no fields of their own, only the Java reference given to the
 * constructor. Each method passes that reference and its arguments to a cached ID, then returns
 * primitives as they arrive, turns byte arrays into C# byte[], and wraps object results in a
 * matching C# type. Callers move the cursor before reading columns, and stage changes with update
 * methods before writing them with updateRow or insertRow.
 */
using System;
using Caffeine.Jni;

namespace java.sql
{
/// <summary>
/// Declares only static fields, so all per-instance state is the Java reference handed to the base
/// class. Two wrappers built over the same Java reference drive one Java cursor, so moving either
/// one moves both.
/// </summary>
sealed public class ResultSetJNIImpl : java.lang.Object, ResultSet {
    /// <summary>
    /// Handle to the java/sql/ResultSet interface, shared by every instance. Every method ID below
    /// is looked up through it, so it must be assigned before any of them in the static
    /// constructor.
    /// </summary>
    private static readonly JClass clazz;
	/// <summary>
	/// These ten values are assigned by hand in the static constructor instead of being read from
	/// the JVM, so they stay correct only while they match the Java ResultSet fields. Being static
	/// readonly rather than const, they cannot be used as switch case labels or attribute
	/// arguments.
	/// </summary>
	public static readonly int FETCH_FORWARD;
	public static readonly int FETCH_REVERSE;
	public static readonly int FETCH_UNKNOWN;
	public static readonly int TYPE_FORWARD_ONLY;
	public static readonly int TYPE_SCROLL_INSENSITIVE;
	public static readonly int TYPE_SCROLL_SENSITIVE;
	public static readonly int CONCUR_READ_ONLY;
	public static readonly int CONCUR_UPDATABLE;
	public static readonly int HOLD_CURSORS_OVER_COMMIT;
	public static readonly int CLOSE_CURSORS_AT_COMMIT;
    /// <summary>
    /// One cached JNI method ID per Java overload. The numeric suffix only makes each name unique
    /// and follows the lookup order in the static constructor, not parameter order, so each wrapper
    /// method must use the field whose descriptor matches the arguments it passes.
    /// </summary>
    private static readonly JMethod getObject_mid0;
    private static readonly JMethod getObject_mid1;
    private static readonly JMethod getObject_mid2;
    private static readonly JMethod getObject_mid3;
    private static readonly JMethod getObject_mid4;
    private static readonly JMethod getObject_mid5;
    private static readonly JMethod getBoolean_mid6;
    private static readonly JMethod getBoolean_mid7;
    private static readonly JMethod getByte_mid8;
    private static readonly JMethod getByte_mid9;
    private static readonly JMethod getShort_mid10;
    private static readonly JMethod getShort_mid11;
    private static readonly JMethod getInt_mid12;
    private static readonly JMethod getInt_mid13;
    private static readonly JMethod getLong_mid14;
    private static readonly JMethod getLong_mid15;
    private static readonly JMethod getFloat_mid16;
    private static readonly JMethod getFloat_mid17;
    private static readonly JMethod getDouble_mid18;
    private static readonly JMethod getDouble_mid19;
    private static readonly JMethod getBytes_mid20;
    private static readonly JMethod getBytes_mid21;
    private static readonly JMethod getArray_mid22;
    private static readonly JMethod getArray_mid23;
    private static readonly JMethod next_mid24;
    private static readonly JMethod getURL_mid25;
    private static readonly JMethod getURL_mid26;
    private static readonly JMethod close_mid27;
    private static readonly JMethod getType_mid28;
    private static readonly JMethod previous_mid29;
    private static readonly JMethod getString_mid30;
    private static readonly JMethod getString_mid31;
    private static readonly JMethod getRef_mid32;
    private static readonly JMethod getRef_mid33;
    private static readonly JMethod getDate_mid34;
    private static readonly JMethod getDate_mid35;
    private static readonly JMethod getDate_mid36;
    private static readonly JMethod getDate_mid37;
    private static readonly JMethod getTime_mid38;
    private static readonly JMethod getTime_mid39;
    private static readonly JMethod getTime_mid40;
    private static readonly JMethod getTime_mid41;
    private static readonly JMethod getTimestamp_mid42;
    private static readonly JMethod getTimestamp_mid43;
    private static readonly JMethod getTimestamp_mid44;
    private static readonly JMethod getTimestamp_mid45;
    private static readonly JMethod isClosed_mid46;
    private static readonly JMethod updateBytes_mid47;
    private static readonly JMethod updateBytes_mid48;
    private static readonly JMethod last_mid49;
    private static readonly JMethod first_mid50;
    private static readonly JMethod getCharacterStream_mid51;
    private static readonly JMethod getCharacterStream_mid52;
    private static readonly JMethod getRow_mid53;
    private static readonly JMethod getWarnings_mid54;
    private static readonly JMethod getBigDecimal_mid55;
    private static readonly JMethod getBigDecimal_mid56;
    private static readonly JMethod getBigDecimal_mid57;
    private static readonly JMethod getBigDecimal_mid58;
    private static readonly JMethod isFirst_mid59;
    private static readonly JMethod relative_mid60;
    private static readonly JMethod updateTime_mid61;
    private static readonly JMethod updateTime_mid62;
    private static readonly JMethod absolute_mid63;
    private static readonly JMethod afterLast_mid64;
    private static readonly JMethod beforeFirst_mid65;
    private static readonly JMethod cancelRowUpdates_mid66;
    private static readonly JMethod clearWarnings_mid67;
    private static readonly JMethod deleteRow_mid68;
    private static readonly JMethod findColumn_mid69;
    private static readonly JMethod getAsciiStream_mid70;
    private static readonly JMethod getAsciiStream_mid71;
    private static readonly JMethod getBinaryStream_mid72;
    private static readonly JMethod getBinaryStream_mid73;
    private static readonly JMethod getBlob_mid74;
    private static readonly JMethod getBlob_mid75;
    private static readonly JMethod getClob_mid76;
    private static readonly JMethod getClob_mid77;
    private static readonly JMethod getConcurrency_mid78;
    private static readonly JMethod getCursorName_mid79;
    private static readonly JMethod getFetchSize_mid80;
    private static readonly JMethod getHoldability_mid81;
    private static readonly JMethod getMetaData_mid82;
    private static readonly JMethod getNCharacterStream_mid83;
    private static readonly JMethod getNCharacterStream_mid84;
    private static readonly JMethod getNClob_mid85;
    private static readonly JMethod getNClob_mid86;
    private static readonly JMethod getNString_mid87;
    private static readonly JMethod getNString_mid88;
    private static readonly JMethod getRowId_mid89;
    private static readonly JMethod getRowId_mid90;
    private static readonly JMethod getSQLXML_mid91;
    private static readonly JMethod getSQLXML_mid92;
    private static readonly JMethod getStatement_mid93;
    private static readonly JMethod getUnicodeStream_mid94;
    private static readonly JMethod getUnicodeStream_mid95;
    private static readonly JMethod insertRow_mid96;
    private static readonly JMethod isAfterLast_mid97;
    private static readonly JMethod isBeforeFirst_mid98;
    private static readonly JMethod isLast_mid99;
    private static readonly JMethod moveToCurrentRow_mid100;
    private static readonly JMethod moveToInsertRow_mid101;
    private static readonly JMethod refreshRow_mid102;
    private static readonly JMethod rowDeleted_mid103;
    private static readonly JMethod rowInserted_mid104;
    private static readonly JMethod rowUpdated_mid105;
    private static readonly JMethod updateArray_mid106;
    private static readonly JMethod updateArray_mid107;
    private static readonly JMethod updateAsciiStream_mid108;
    private static readonly JMethod updateAsciiStream_mid109;
    private static readonly JMethod updateAsciiStream_mid110;
    private static readonly JMethod updateAsciiStream_mid111;
    private static readonly JMethod updateAsciiStream_mid112;
    private static readonly JMethod updateAsciiStream_mid113;
    private static readonly JMethod updateBigDecimal_mid114;
    private static readonly JMethod updateBigDecimal_mid115;
    private static readonly JMethod updateBinaryStream_mid116;
    private static readonly JMethod updateBinaryStream_mid117;
    private static readonly JMethod updateBinaryStream_mid118;
    private static readonly JMethod updateBinaryStream_mid119;
    private static readonly JMethod updateBinaryStream_mid120;
    private static readonly JMethod updateBinaryStream_mid121;
    private static readonly JMethod updateBlob_mid122;
    private static readonly JMethod updateBlob_mid123;
    private static readonly JMethod updateBlob_mid124;
    private static readonly JMethod updateBlob_mid125;
    private static readonly JMethod updateBlob_mid126;
    private static readonly JMethod updateBlob_mid127;
    private static readonly JMethod updateBoolean_mid128;
    private static readonly JMethod updateBoolean_mid129;
    private static readonly JMethod updateByte_mid130;
    private static readonly JMethod updateByte_mid131;
    private static readonly JMethod updateCharacterStream_mid132;
    private static readonly JMethod updateCharacterStream_mid133;
    private static readonly JMethod updateCharacterStream_mid134;
    private static readonly JMethod updateCharacterStream_mid135;
    private static readonly JMethod updateCharacterStream_mid136;
    private static readonly JMethod updateCharacterStream_mid137;
    private static readonly JMethod updateClob_mid138;
    private static readonly JMethod updateClob_mid139;
    private static readonly JMethod updateClob_mid140;
    private static readonly JMethod updateClob_mid141;
    private static readonly JMethod updateClob_mid142;
    private static readonly JMethod updateClob_mid143;
    private static readonly JMethod updateDate_mid144;
    private static readonly JMethod updateDate_mid145;
    private static readonly JMethod updateDouble_mid146;
    private static readonly JMethod updateDouble_mid147;
    private static readonly JMethod updateFloat_mid148;
    private static readonly JMethod updateFloat_mid149;
    private static readonly JMethod updateInt_mid150;
    private static readonly JMethod updateInt_mid151;
    private static readonly JMethod updateLong_mid152;
    private static readonly JMethod updateLong_mid153;
    private static readonly JMethod updateNCharacterStream_mid154;
    private static readonly JMethod updateNCharacterStream_mid155;
    private static readonly JMethod updateNCharacterStream_mid156;
    private static readonly JMethod updateNCharacterStream_mid157;
    private static readonly JMethod updateNClob_mid158;
    private static readonly JMethod updateNClob_mid159;
    private static readonly JMethod updateNClob_mid160;
    private static readonly JMethod updateNClob_mid161;
    private static readonly JMethod updateNClob_mid162;
    private static readonly JMethod updateNClob_mid163;
    private static readonly JMethod updateNString_mid164;
    private static readonly JMethod updateNString_mid165;
    private static readonly JMethod updateNull_mid166;
    private static readonly JMethod updateNull_mid167;
    private static readonly JMethod updateObject_mid168;
    private static readonly JMethod updateObject_mid169;
    private static readonly JMethod updateObject_mid170;
    private static readonly JMethod updateObject_mid171;
    private static readonly JMethod updateRef_mid172;
    private static readonly JMethod updateRef_mid173;
    private static readonly JMethod updateRow_mid174;
    private static readonly JMethod updateRowId_mid175;
    private static readonly JMethod updateRowId_mid176;
    private static readonly JMethod updateSQLXML_mid177;
    private static readonly JMethod updateSQLXML_mid178;
    private static readonly JMethod updateShort_mid179;
    private static readonly JMethod updateShort_mid180;
    private static readonly JMethod updateString_mid181;
    private static readonly JMethod updateString_mid182;
    private static readonly JMethod updateTimestamp_mid183;
    private static readonly JMethod updateTimestamp_mid184;
    private static readonly JMethod wasNull_mid185;
    private static readonly JMethod getFetchDirection_mid186;
    private static readonly JMethod setFetchDirection_mid187;
    private static readonly JMethod setFetchSize_mid188;
    private static readonly JMethod unwrap_mid189;
    private static readonly JMethod isWrapperFor_mid190;

    /// <summary>
    /// Runs once, before the type is first used, so class and method lookups cost nothing on later
    /// calls. If ForName or any GetMethod call throws, the runtime reports a
    /// TypeInitializationException and the type stays unusable from then on. The JVM and the JDBC
    /// classes must therefore be reachable when this class is first touched.
    /// </summary>
    static ResultSetJNIImpl()
    {
    	// Fetch direction hints taken by setFetchDirection and returned by getFetchDirection: 1000
    	// forward, 1001 reverse, 1002 unknown.
    	FETCH_FORWARD = 1000;
    	FETCH_REVERSE = 1001;
    	FETCH_UNKNOWN = 1002;
    	// Cursor types returned by getType. The run 1003 to 1005 continues straight on from the
    	// fetch direction values.
    	TYPE_FORWARD_ONLY = 1003;
    	TYPE_SCROLL_INSENSITIVE = 1004;
    	TYPE_SCROLL_SENSITIVE = 1005;
    	// Concurrency values returned by getConcurrency. No constant here uses 1006, so read-only
    	// is 1007 and updatable 1008.
    	CONCUR_READ_ONLY = 1007;
    	CONCUR_UPDATABLE = 1008;
    	// Holdability values returned by getHoldability are the small numbers 1 and 2, not part of
    	// the 1000 range the other groups share.
    	HOLD_CURSORS_OVER_COMMIT = 1;
    	CLOSE_CURSORS_AT_COMMIT = 2;
        // Looked up by its JNI internal name, with slashes instead of dots. Method IDs taken from
        // an interface still dispatch to the driver's implementing class when called on an
        // instance.
        clazz = JClass.ForName("java/sql/ResultSet");
        // Descriptors use the JNI format: parameter types in parentheses, then the return type.
        // Here a String and a Map come in and an Object comes out. The descriptor, not only the
        // name, decides which Java overload the ID refers to, so the six getObject IDs are all
        // distinct.
        getObject_mid0 = clazz.GetMethod("getObject", "(Ljava/lang/String;Ljava/util/Map;)Ljava/lang/Object;");
        getObject_mid1 = clazz.GetMethod("getObject", "(ILjava/util/Map;)Ljava/lang/Object;");
        getObject_mid2 = clazz.GetMethod("getObject", "(I)Ljava/lang/Object;");
        getObject_mid3 = clazz.GetMethod("getObject", "(Ljava/lang/String;)Ljava/lang/Object;");
        getObject_mid4 = clazz.GetMethod("getObject", "(ILjava/lang/Class;)Ljava/lang/Object;");
        getObject_mid5 = clazz.GetMethod("getObject", "(Ljava/lang/String;Ljava/lang/Class;)Ljava/lang/Object;");
        getBoolean_mid6 = clazz.GetMethod("getBoolean", "(Ljava/lang/String;)Z");
        getBoolean_mid7 = clazz.GetMethod("getBoolean", "(I)Z");
        getByte_mid8 = clazz.GetMethod("getByte", "(Ljava/lang/String;)B");
        getByte_mid9 = clazz.GetMethod("getByte", "(I)B");
        // getShort looks up the int form first, the reverse of the getBoolean and getByte pairs
        // above. So mid10 is the index overload and mid11 the label overload.
        getShort_mid10 = clazz.GetMethod("getShort", "(I)S");
        getShort_mid11 = clazz.GetMethod("getShort", "(Ljava/lang/String;)S");
        getInt_mid12 = clazz.GetMethod("getInt", "(Ljava/lang/String;)I");
        getInt_mid13 = clazz.GetMethod("getInt", "(I)I");
        getLong_mid14 = clazz.GetMethod("getLong", "(Ljava/lang/String;)J");
        getLong_mid15 = clazz.GetMethod("getLong", "(I)J");
        getFloat_mid16 = clazz.GetMethod("getFloat", "(I)F");
        getFloat_mid17 = clazz.GetMethod("getFloat", "(Ljava/lang/String;)F");
        getDouble_mid18 = clazz.GetMethod("getDouble", "(Ljava/lang/String;)D");
        getDouble_mid19 = clazz.GetMethod("getDouble", "(I)D");
        // Both getBytes IDs return [B, which getBytes below converts to a C# byte array instead of
        // wrapping it.
        getBytes_mid20 = clazz.GetMethod("getBytes", "(I)[B");
        getBytes_mid21 = clazz.GetMethod("getBytes", "(Ljava/lang/String;)[B");
        getArray_mid22 = clazz.GetMethod("getArray", "(Ljava/lang/String;)Ljava/sql/Array;");
        getArray_mid23 = clazz.GetMethod("getArray", "(I)Ljava/sql/Array;");
        next_mid24 = clazz.GetMethod("next", "()Z");
        getURL_mid25 = clazz.GetMethod("getURL", "(I)Ljava/net/URL;");
        getURL_mid26 = clazz.GetMethod("getURL", "(Ljava/lang/String;)Ljava/net/URL;");
        close_mid27 = clazz.GetMethod("close", "()V");
        getType_mid28 = clazz.GetMethod("getType", "()I");
        previous_mid29 = clazz.GetMethod("previous", "()Z");
        getString_mid30 = clazz.GetMethod("getString", "(Ljava/lang/String;)Ljava/lang/String;");
        getString_mid31 = clazz.GetMethod("getString", "(I)Ljava/lang/String;");
        getRef_mid32 = clazz.GetMethod("getRef", "(Ljava/lang/String;)Ljava/sql/Ref;");
        getRef_mid33 = clazz.GetMethod("getRef", "(I)Ljava/sql/Ref;");
        getDate_mid34 = clazz.GetMethod("getDate", "(I)Ljava/sql/Date;");
        getDate_mid35 = clazz.GetMethod("getDate", "(Ljava/lang/String;)Ljava/sql/Date;");
        getDate_mid36 = clazz.GetMethod("getDate", "(ILjava/util/Calendar;)Ljava/sql/Date;");
        getDate_mid37 = clazz.GetMethod("getDate", "(Ljava/lang/String;Ljava/util/Calendar;)Ljava/sql/Date;");
        getTime_mid38 = clazz.GetMethod("getTime", "(ILjava/util/Calendar;)Ljava/sql/Time;");
        getTime_mid39 = clazz.GetMethod("getTime", "(Ljava/lang/String;)Ljava/sql/Time;");
        getTime_mid40 = clazz.GetMethod("getTime", "(I)Ljava/sql/Time;");
        getTime_mid41 = clazz.GetMethod("getTime", "(Ljava/lang/String;Ljava/util/Calendar;)Ljava/sql/Time;");
        getTimestamp_mid42 = clazz.GetMethod("getTimestamp", "(Ljava/lang/String;Ljava/util/Calendar;)Ljava/sql/Timestamp;");
        getTimestamp_mid43 = clazz.GetMethod("getTimestamp", "(Ljava/lang/String;)Ljava/sql/Timestamp;");
        getTimestamp_mid44 = clazz.GetMethod("getTimestamp", "(ILjava/util/Calendar;)Ljava/sql/Timestamp;");
        getTimestamp_mid45 = clazz.GetMethod("getTimestamp", "(I)Ljava/sql/Timestamp;");
        isClosed_mid46 = clazz.GetMethod("isClosed", "()Z");
        // (I[B)V takes a column index and a byte array and returns nothing. The label form below
        // differs only in its first parameter.
        updateBytes_mid47 = clazz.GetMethod("updateBytes", "(I[B)V");
        updateBytes_mid48 = clazz.GetMethod("updateBytes", "(Ljava/lang/String;[B)V");
        last_mid49 = clazz.GetMethod("last", "()Z");
        first_mid50 = clazz.GetMethod("first", "()Z");
        getCharacterStream_mid51 = clazz.GetMethod("getCharacterStream", "(Ljava/lang/String;)Ljava/io/Reader;");
        getCharacterStream_mid52 = clazz.GetMethod("getCharacterStream", "(I)Ljava/io/Reader;");
        getRow_mid53 = clazz.GetMethod("getRow", "()I");
        getWarnings_mid54 = clazz.GetMethod("getWarnings", "()Ljava/sql/SQLWarning;");
        getBigDecimal_mid55 = clazz.GetMethod("getBigDecimal", "(I)Ljava/math/BigDecimal;");
        // (II) is a column index plus a scale, and (Ljava/lang/String;I) a label plus a scale. The
        // one-argument forms carry no scale.
        getBigDecimal_mid56 = clazz.GetMethod("getBigDecimal", "(II)Ljava/math/BigDecimal;");
        getBigDecimal_mid57 = clazz.GetMethod("getBigDecimal", "(Ljava/lang/String;I)Ljava/math/BigDecimal;");
        getBigDecimal_mid58 = clazz.GetMethod("getBigDecimal", "(Ljava/lang/String;)Ljava/math/BigDecimal;");
        isFirst_mid59 = clazz.GetMethod("isFirst", "()Z");
        relative_mid60 = clazz.GetMethod("relative", "(I)Z");
        updateTime_mid61 = clazz.GetMethod("updateTime", "(ILjava/sql/Time;)V");
        updateTime_mid62 = clazz.GetMethod("updateTime", "(Ljava/lang/String;Ljava/sql/Time;)V");
        absolute_mid63 = clazz.GetMethod("absolute", "(I)Z");
        afterLast_mid64 = clazz.GetMethod("afterLast", "()V");
        beforeFirst_mid65 = clazz.GetMethod("beforeFirst", "()V");
        cancelRowUpdates_mid66 = clazz.GetMethod("cancelRowUpdates", "()V");
        clearWarnings_mid67 = clazz.GetMethod("clearWarnings", "()V");
        deleteRow_mid68 = clazz.GetMethod("deleteRow", "()V");
        findColumn_mid69 = clazz.GetMethod("findColumn", "(Ljava/lang/String;)I");
        getAsciiStream_mid70 = clazz.GetMethod("getAsciiStream", "(I)Ljava/io/InputStream;");
        getAsciiStream_mid71 = clazz.GetMethod("getAsciiStream", "(Ljava/lang/String;)Ljava/io/InputStream;");
        getBinaryStream_mid72 = clazz.GetMethod("getBinaryStream", "(Ljava/lang/String;)Ljava/io/InputStream;");
        getBinaryStream_mid73 = clazz.GetMethod("getBinaryStream", "(I)Ljava/io/InputStream;");
        getBlob_mid74 = clazz.GetMethod("getBlob", "(Ljava/lang/String;)Ljava/sql/Blob;");
        getBlob_mid75 = clazz.GetMethod("getBlob", "(I)Ljava/sql/Blob;");
        getClob_mid76 = clazz.GetMethod("getClob", "(Ljava/lang/String;)Ljava/sql/Clob;");
        getClob_mid77 = clazz.GetMethod("getClob", "(I)Ljava/sql/Clob;");
        getConcurrency_mid78 = clazz.GetMethod("getConcurrency", "()I");
        getCursorName_mid79 = clazz.GetMethod("getCursorName", "()Ljava/lang/String;");
        getFetchSize_mid80 = clazz.GetMethod("getFetchSize", "()I");
        getHoldability_mid81 = clazz.GetMethod("getHoldability", "()I");
        getMetaData_mid82 = clazz.GetMethod("getMetaData", "()Ljava/sql/ResultSetMetaData;");
        getNCharacterStream_mid83 = clazz.GetMethod("getNCharacterStream", "(I)Ljava/io/Reader;");
        getNCharacterStream_mid84 = clazz.GetMethod("getNCharacterStream", "(Ljava/lang/String;)Ljava/io/Reader;");
        getNClob_mid85 = clazz.GetMethod("getNClob", "(I)Ljava/sql/NClob;");
        getNClob_mid86 = clazz.GetMethod("getNClob", "(Ljava/lang/String;)Ljava/sql/NClob;");
        getNString_mid87 = clazz.GetMethod("getNString", "(I)Ljava/lang/String;");
        getNString_mid88 = clazz.GetMethod("getNString", "(Ljava/lang/String;)Ljava/lang/String;");
        getRowId_mid89 = clazz.GetMethod("getRowId", "(Ljava/lang/String;)Ljava/sql/RowId;");
        getRowId_mid90 = clazz.GetMethod("getRowId", "(I)Ljava/sql/RowId;");
        getSQLXML_mid91 = clazz.GetMethod("getSQLXML", "(I)Ljava/sql/SQLXML;");
        getSQLXML_mid92 = clazz.GetMethod("getSQLXML", "(Ljava/lang/String;)Ljava/sql/SQLXML;");
        getStatement_mid93 = clazz.GetMethod("getStatement", "()Ljava/sql/Statement;");
        getUnicodeStream_mid94 = clazz.GetMethod("getUnicodeStream", "(Ljava/lang/String;)Ljava/io/InputStream;");
        getUnicodeStream_mid95 = clazz.GetMethod("getUnicodeStream", "(I)Ljava/io/InputStream;");
        insertRow_mid96 = clazz.GetMethod("insertRow", "()V");
        isAfterLast_mid97 = clazz.GetMethod("isAfterLast", "()Z");
        isBeforeFirst_mid98 = clazz.GetMethod("isBeforeFirst", "()Z");
        isLast_mid99 = clazz.GetMethod("isLast", "()Z");
        moveToCurrentRow_mid100 = clazz.GetMethod("moveToCurrentRow", "()V");
        moveToInsertRow_mid101 = clazz.GetMethod("moveToInsertRow", "()V");
        refreshRow_mid102 = clazz.GetMethod("refreshRow", "()V");
        rowDeleted_mid103 = clazz.GetMethod("rowDeleted", "()Z");
        rowInserted_mid104 = clazz.GetMethod("rowInserted", "()Z");
        rowUpdated_mid105 = clazz.GetMethod("rowUpdated", "()Z");
        updateArray_mid106 = clazz.GetMethod("updateArray", "(Ljava/lang/String;Ljava/sql/Array;)V");
        updateArray_mid107 = clazz.GetMethod("updateArray", "(ILjava/sql/Array;)V");
        // The six updateAsciiStream IDs cover index or label, each with no length, an int length
        // (I) or a long length (J). Their suffixes are not grouped by parameter, so each wrapper
        // below names its own ID.
        updateAsciiStream_mid108 = clazz.GetMethod("updateAsciiStream", "(Ljava/lang/String;Ljava/io/InputStream;I)V");
        updateAsciiStream_mid109 = clazz.GetMethod("updateAsciiStream", "(ILjava/io/InputStream;)V");
        updateAsciiStream_mid110 = clazz.GetMethod("updateAsciiStream", "(Ljava/lang/String;Ljava/io/InputStream;J)V");
        updateAsciiStream_mid111 = clazz.GetMethod("updateAsciiStream", "(Ljava/lang/String;Ljava/io/InputStream;)V");
        updateAsciiStream_mid112 = clazz.GetMethod("updateAsciiStream", "(ILjava/io/InputStream;I)V");
        updateAsciiStream_mid113 = clazz.GetMethod("updateAsciiStream", "(ILjava/io/InputStream;J)V");
        updateBigDecimal_mid114 = clazz.GetMethod("updateBigDecimal", "(Ljava/lang/String;Ljava/math/BigDecimal;)V");
        updateBigDecimal_mid115 = clazz.GetMethod("updateBigDecimal", "(ILjava/math/BigDecimal;)V");
        updateBinaryStream_mid116 = clazz.GetMethod("updateBinaryStream", "(Ljava/lang/String;Ljava/io/InputStream;I)V");
        updateBinaryStream_mid117 = clazz.GetMethod("updateBinaryStream", "(ILjava/io/InputStream;I)V");
        updateBinaryStream_mid118 = clazz.GetMethod("updateBinaryStream", "(ILjava/io/InputStream;)V");
        updateBinaryStream_mid119 = clazz.GetMethod("updateBinaryStream", "(Ljava/lang/String;Ljava/io/InputStream;)V");
        updateBinaryStream_mid120 = clazz.GetMethod("updateBinaryStream", "(ILjava/io/InputStream;J)V");
        updateBinaryStream_mid121 = clazz.GetMethod("updateBinaryStream", "(Ljava/lang/String;Ljava/io/InputStream;J)V");
        updateBlob_mid122 = clazz.GetMethod("updateBlob", "(Ljava/lang/String;Ljava/io/InputStream;)V");
        updateBlob_mid123 = clazz.GetMethod("updateBlob", "(Ljava/lang/String;Ljava/sql/Blob;)V");
        updateBlob_mid124 = clazz.GetMethod("updateBlob", "(ILjava/sql/Blob;)V");
        updateBlob_mid125 = clazz.GetMethod("updateBlob", "(ILjava/io/InputStream;J)V");
        updateBlob_mid126 = clazz.GetMethod("updateBlob", "(ILjava/io/InputStream;)V");
        updateBlob_mid127 = clazz.GetMethod("updateBlob", "(Ljava/lang/String;Ljava/io/InputStream;J)V");
        updateBoolean_mid128 = clazz.GetMethod("updateBoolean", "(Ljava/lang/String;Z)V");
        updateBoolean_mid129 = clazz.GetMethod("updateBoolean", "(IZ)V");
        updateByte_mid130 = clazz.GetMethod("updateByte", "(IB)V");
        updateByte_mid131 = clazz.GetMethod("updateByte", "(Ljava/lang/String;B)V");
        updateCharacterStream_mid132 = clazz.GetMethod("updateCharacterStream", "(ILjava/io/Reader;I)V");
        updateCharacterStream_mid133 = clazz.GetMethod("updateCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;)V");
        updateCharacterStream_mid134 = clazz.GetMethod("updateCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;I)V");
        updateCharacterStream_mid135 = clazz.GetMethod("updateCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;J)V");
        updateCharacterStream_mid136 = clazz.GetMethod("updateCharacterStream", "(ILjava/io/Reader;J)V");
        updateCharacterStream_mid137 = clazz.GetMethod("updateCharacterStream", "(ILjava/io/Reader;)V");
        updateClob_mid138 = clazz.GetMethod("updateClob", "(Ljava/lang/String;Ljava/io/Reader;)V");
        updateClob_mid139 = clazz.GetMethod("updateClob", "(ILjava/io/Reader;J)V");
        updateClob_mid140 = clazz.GetMethod("updateClob", "(ILjava/sql/Clob;)V");
        updateClob_mid141 = clazz.GetMethod("updateClob", "(ILjava/io/Reader;)V");
        updateClob_mid142 = clazz.GetMethod("updateClob", "(Ljava/lang/String;Ljava/sql/Clob;)V");
        updateClob_mid143 = clazz.GetMethod("updateClob", "(Ljava/lang/String;Ljava/io/Reader;J)V");
        updateDate_mid144 = clazz.GetMethod("updateDate", "(Ljava/lang/String;Ljava/sql/Date;)V");
        updateDate_mid145 = clazz.GetMethod("updateDate", "(ILjava/sql/Date;)V");
        updateDouble_mid146 = clazz.GetMethod("updateDouble", "(Ljava/lang/String;D)V");
        updateDouble_mid147 = clazz.GetMethod("updateDouble", "(ID)V");
        updateFloat_mid148 = clazz.GetMethod("updateFloat", "(Ljava/lang/String;F)V");
        updateFloat_mid149 = clazz.GetMethod("updateFloat", "(IF)V");
        updateInt_mid150 = clazz.GetMethod("updateInt", "(II)V");
        updateInt_mid151 = clazz.GetMethod("updateInt", "(Ljava/lang/String;I)V");
        updateLong_mid152 = clazz.GetMethod("updateLong", "(IJ)V");
        updateLong_mid153 = clazz.GetMethod("updateLong", "(Ljava/lang/String;J)V");
        updateNCharacterStream_mid154 = clazz.GetMethod("updateNCharacterStream", "(ILjava/io/Reader;J)V");
        updateNCharacterStream_mid155 = clazz.GetMethod("updateNCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;J)V");
        updateNCharacterStream_mid156 = clazz.GetMethod("updateNCharacterStream", "(ILjava/io/Reader;)V");
        updateNCharacterStream_mid157 = clazz.GetMethod("updateNCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;)V");
        updateNClob_mid158 = clazz.GetMethod("updateNClob", "(Ljava/lang/String;Ljava/io/Reader;)V");
        updateNClob_mid159 = clazz.GetMethod("updateNClob", "(Ljava/lang/String;Ljava/io/Reader;J)V");
        updateNClob_mid160 = clazz.GetMethod("updateNClob", "(ILjava/sql/NClob;)V");
        updateNClob_mid161 = clazz.GetMethod("updateNClob", "(Ljava/lang/String;Ljava/sql/NClob;)V");
        updateNClob_mid162 = clazz.GetMethod("updateNClob", "(ILjava/io/Reader;)V");
        updateNClob_mid163 = clazz.GetMethod("updateNClob", "(ILjava/io/Reader;J)V");
        updateNString_mid164 = clazz.GetMethod("updateNString", "(Ljava/lang/String;Ljava/lang/String;)V");
        updateNString_mid165 = clazz.GetMethod("updateNString", "(ILjava/lang/String;)V");
        updateNull_mid166 = clazz.GetMethod("updateNull", "(Ljava/lang/String;)V");
        updateNull_mid167 = clazz.GetMethod("updateNull", "(I)V");
        updateObject_mid168 = clazz.GetMethod("updateObject", "(Ljava/lang/String;Ljava/lang/Object;I)V");
        updateObject_mid169 = clazz.GetMethod("updateObject", "(ILjava/lang/Object;I)V");
        updateObject_mid170 = clazz.GetMethod("updateObject", "(ILjava/lang/Object;)V");
        updateObject_mid171 = clazz.GetMethod("updateObject", "(Ljava/lang/String;Ljava/lang/Object;)V");
        updateRef_mid172 = clazz.GetMethod("updateRef", "(ILjava/sql/Ref;)V");
        updateRef_mid173 = clazz.GetMethod("updateRef", "(Ljava/lang/String;Ljava/sql/Ref;)V");
        updateRow_mid174 = clazz.GetMethod("updateRow", "()V");
        updateRowId_mid175 = clazz.GetMethod("updateRowId", "(Ljava/lang/String;Ljava/sql/RowId;)V");
        updateRowId_mid176 = clazz.GetMethod("updateRowId", "(ILjava/sql/RowId;)V");
        updateSQLXML_mid177 = clazz.GetMethod("updateSQLXML", "(Ljava/lang/String;Ljava/sql/SQLXML;)V");
        updateSQLXML_mid178 = clazz.GetMethod("updateSQLXML", "(ILjava/sql/SQLXML;)V");
        updateShort_mid179 = clazz.GetMethod("updateShort", "(IS)V");
        updateShort_mid180 = clazz.GetMethod("updateShort", "(Ljava/lang/String;S)V");
        updateString_mid181 = clazz.GetMethod("updateString", "(Ljava/lang/String;Ljava/lang/String;)V");
        updateString_mid182 = clazz.GetMethod("updateString", "(ILjava/lang/String;)V");
        updateTimestamp_mid183 = clazz.GetMethod("updateTimestamp", "(ILjava/sql/Timestamp;)V");
        updateTimestamp_mid184 = clazz.GetMethod("updateTimestamp", "(Ljava/lang/String;Ljava/sql/Timestamp;)V");
        wasNull_mid185 = clazz.GetMethod("wasNull", "()Z");
        getFetchDirection_mid186 = clazz.GetMethod("getFetchDirection", "()I");
        setFetchDirection_mid187 = clazz.GetMethod("setFetchDirection", "(I)V");
        setFetchSize_mid188 = clazz.GetMethod("setFetchSize", "(I)V");
        // unwrap and isWrapperFor take a java.lang.Class. The Java side decides what the returned
        // object is.
        unwrap_mid189 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
        isWrapperFor_mid190 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
    }

    /// <summary>
    /// Wraps an existing Java reference and creates no Java object. Nothing here checks that the
    /// referenced object implements java.sql.ResultSet, yet every method assumes it does, because
    /// the cached IDs come from that interface.
    /// </summary>
    public ResultSetJNIImpl(JObject other) : base(other) { }

    /// <summary>
    /// Gives other code the same cached class handle. Reading it first runs the static constructor
    /// if that has not yet happened, so all method IDs get resolved as a side effect.
    /// </summary>
    public static JClass JClass { get { return clazz; } }

    /// <summary>
    /// Sends the column label and a type map to Java. The result is always put in a new
    /// java.lang.Object wrapper, whatever Java type the driver returned, so callers needing a
    /// specific type must wrap the reference again.
    /// </summary>
    public java.lang.Object getObject(java.lang.String arg0, java.util.Map arg1) {
        return new java.lang.Object(getObject_mid0.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// Same as the label form above, but takes a column index. The int and Map go to the
    /// (ILjava/util/Map;) ID.
    /// </summary>
    public java.lang.Object getObject(int arg0, java.util.Map arg1) {
        return new java.lang.Object(getObject_mid1.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// JDBC columns count from 1, so getObject(1) reads the first column. The index reaches Java
    /// unchanged, with no range check on this side.
    /// </summary>
    public java.lang.Object getObject(int arg0) {
        return new java.lang.Object(getObject_mid2.CallObject(this, arg0));
    }

    public java.lang.Object getObject(java.lang.String arg0) {
        return new java.lang.Object(getObject_mid3.CallObject(this, arg0));
    }

    /// <summary>
    /// Asks the driver to convert the value to the given Java class. The result is still wrapped as
    /// a plain java.lang.Object, so the conversion is visible only on the Java side.
    /// </summary>
    public java.lang.Object getObject(int arg0, java.lang.Class arg1) {
        return new java.lang.Object(getObject_mid4.CallObject(this, arg0, arg1));
    }

    public java.lang.Object getObject(java.lang.String arg0, java.lang.Class arg1) {
        return new java.lang.Object(getObject_mid5.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// Primitive results come back as C# values with no wrapper. A SQL NULL cannot show in the bool
    /// itself, so wasNull must be called right after to tell NULL from false.
    /// </summary>
    public bool getBoolean(java.lang.String arg0) {
        return getBoolean_mid6.CallBoolean(this, arg0);
    }

    public bool getBoolean(int arg0) {
        return getBoolean_mid7.CallBoolean(this, arg0);
    }

    /// <summary>
    /// Returns sbyte because Java byte is signed. The range -128 to 127 carries over with no
    /// conversion.
    /// </summary>
    public sbyte getByte(java.lang.String arg0) {
        return getByte_mid8.CallByte(this, arg0);
    }

    public sbyte getByte(int arg0) {
        return getByte_mid9.CallByte(this, arg0);
    }

    /// <summary>
    /// Uses mid10, the (I)S ID. The label form below uses mid11, following the lookup order in the
    /// static constructor.
    /// </summary>
    public short getShort(int arg0) {
        return getShort_mid10.CallShort(this, arg0);
    }

    public short getShort(java.lang.String arg0) {
        return getShort_mid11.CallShort(this, arg0);
    }

    /// <summary>
    /// The label form leaves name matching to the driver. findColumn returns the index for the same
    /// label, which callers can reuse with the int overloads.
    /// </summary>
    public int getInt(java.lang.String arg0) {
        return getInt_mid12.CallInt(this, arg0);
    }

    public int getInt(int arg0) {
        return getInt_mid13.CallInt(this, arg0);
    }

    /// <summary>
    /// A Java long (J) maps to a C# long of the same 64-bit width, so nothing is narrowed or
    /// widened.
    /// </summary>
    public long getLong(java.lang.String arg0) {
        return getLong_mid14.CallLong(this, arg0);
    }

    public long getLong(int arg0) {
        return getLong_mid15.CallLong(this, arg0);
    }

    /// <summary>
    /// Java float (F) maps one to one to C# float. A SQL NULL reads as a value here too, so wasNull
    /// is the only way to tell it apart.
    /// </summary>
    public float getFloat(int arg0) {
        return getFloat_mid16.CallFloat(this, arg0);
    }

    public float getFloat(java.lang.String arg0) {
        return getFloat_mid17.CallFloat(this, arg0);
    }

    /// <summary>
    /// Java double (D) maps to C# double with the same precision. As with the other primitive
    /// getters, call wasNull after this to detect SQL NULL.
    /// </summary>
    public double getDouble(java.lang.String arg0) {
        return getDouble_mid18.CallDouble(this, arg0);
    }

    public double getDouble(int arg0) {
        return getDouble_mid19.CallDouble(this, arg0);
    }

    /// <summary>
    /// Converts the returned Java byte array into a C# byte[] instead of wrapping it, so callers
    /// get plain .NET bytes.
    /// </summary>
    public byte[] getBytes(int arg0) {
	     JByteArray arr = new JByteArray(getBytes_mid20.CallObject(this,arg0));
		// Casting through object puts off the type check until run time. An Elements value that is
		// not compatible with byte[] throws InvalidCastException here rather than failing to
		// compile.
		return (byte[])(object)((JArray)arr).Elements;
    }

    /// <summary>
    /// Same conversion as the index form above, but through the label ID mid21.
    /// </summary>
    public byte[] getBytes(java.lang.String arg0) {
	     JByteArray arr = new JByteArray(getBytes_mid21.CallObject(this,arg0));
		return (byte[])(object)((JArray)arr).Elements;
    }

    /// <summary>
    /// Java returns the java.sql.Array interface, so the reference is wrapped in ArrayJNIImpl
    /// rather than in an interface type.
    /// </summary>
    public java.sql.Array getArray(java.lang.String arg0) {
        return new ArrayJNIImpl(getArray_mid22.CallObject(this, arg0));
    }

    public java.sql.Array getArray(int arg0) {
        return new ArrayJNIImpl(getArray_mid23.CallObject(this, arg0));
    }

    /// <summary>
    /// Moves the cursor one row forward and returns false once it passes the last row. A read loop
    /// is therefore while (rs.next()) { ... }, and no column getter is valid until the first true.
    /// </summary>
    public bool next() {
        return next_mid24.CallBoolean(this);
    }

    /// <summary>
    /// The returned reference is wrapped directly as java.net.URL, since that is a concrete Java
    /// class.
    /// </summary>
    public java.net.URL getURL(int arg0) {
        return new java.net.URL(getURL_mid25.CallObject(this, arg0));
    }

    public java.net.URL getURL(java.lang.String arg0) {
        return new java.net.URL(getURL_mid26.CallObject(this, arg0));
    }

    /// <summary>
    /// Closes the Java result set. This wrapper keeps its reference afterwards and later calls
    /// still go to Java, where isClosed reports the closed state.
    /// </summary>
    public void close() {
        close_mid27.CallVoid(this);
    }

    /// <summary>
    /// Returns one of TYPE_FORWARD_ONLY, TYPE_SCROLL_INSENSITIVE or TYPE_SCROLL_SENSITIVE, that is
    /// 1003 to 1005. previous, first, last, absolute and relative rely on a scrollable type.
    /// </summary>
    public int getType() {
        return getType_mid28.CallInt(this);
    }

    /// <summary>
    /// Mirrors next for scrollable cursors. It returns false once the cursor moves in front of the
    /// first row.
    /// </summary>
    public bool previous() {
        return previous_mid29.CallBoolean(this);
    }

    /// <summary>
    /// Wraps the Java string in java.lang.String rather than returning a C# string, so callers
    /// convert it themselves.
    /// </summary>
    public java.lang.String getString(java.lang.String arg0) {
        return new java.lang.String(getString_mid30.CallObject(this, arg0));
    }

    public java.lang.String getString(int arg0) {
        return new java.lang.String(getString_mid31.CallObject(this, arg0));
    }

    /// <summary>
    /// java.sql.Ref is an interface on the Java side, so the result goes into RefJNIImpl.
    /// </summary>
    public java.sql.Ref getRef(java.lang.String arg0) {
        return new java.sql.RefJNIImpl(getRef_mid32.CallObject(this, arg0));
    }

    public java.sql.Ref getRef(int arg0) {
        return new java.sql.RefJNIImpl(getRef_mid33.CallObject(this, arg0));
    }

    /// <summary>
    /// java.sql.Date is a concrete Java class, so it is wrapped directly instead of through a
    /// JNIImpl type.
    /// </summary>
    public java.sql.Date getDate(int arg0) {
        return new java.sql.Date(getDate_mid34.CallObject(this, arg0));
    }

    public java.sql.Date getDate(java.lang.String arg0) {
        return new java.sql.Date(getDate_mid35.CallObject(this, arg0));
    }

    /// <summary>
    /// The Calendar gives the driver a time zone to build the date with when the stored value has
    /// none.
    /// </summary>
    public java.sql.Date getDate(int arg0, java.util.Calendar arg1) {
        return new java.sql.Date(getDate_mid36.CallObject(this, arg0, arg1));
    }

    public java.sql.Date getDate(java.lang.String arg0, java.util.Calendar arg1) {
        return new java.sql.Date(getDate_mid37.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// Calendar overload of getTime. Like getDate, the Calendar only affects how the driver builds
    /// the Time.
    /// </summary>
    public java.sql.Time getTime(int arg0, java.util.Calendar arg1) {
        return new java.sql.Time(getTime_mid38.CallObject(this, arg0, arg1));
    }

    public java.sql.Time getTime(java.lang.String arg0) {
        return new java.sql.Time(getTime_mid39.CallObject(this, arg0));
    }

    /// <summary>
    /// Index form with no Calendar, so the driver's default time zone applies.
    /// </summary>
    public java.sql.Time getTime(int arg0) {
        return new java.sql.Time(getTime_mid40.CallObject(this, arg0));
    }

    public java.sql.Time getTime(java.lang.String arg0, java.util.Calendar arg1) {
        return new java.sql.Time(getTime_mid41.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// Label plus Calendar form. The four getTimestamp overloads map to mid42 to mid45 in lookup
    /// order, not in the order they appear here.
    /// </summary>
    public java.sql.Timestamp getTimestamp(java.lang.String arg0, java.util.Calendar arg1) {
        return new java.sql.Timestamp(getTimestamp_mid42.CallObject(this, arg0, arg1));
    }

    public java.sql.Timestamp getTimestamp(java.lang.String arg0) {
        return new java.sql.Timestamp(getTimestamp_mid43.CallObject(this, arg0));
    }

    public java.sql.Timestamp getTimestamp(int arg0, java.util.Calendar arg1) {
        return new java.sql.Timestamp(getTimestamp_mid44.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// Index form with no Calendar, wrapped directly as java.sql.Timestamp.
    /// </summary>
    public java.sql.Timestamp getTimestamp(int arg0) {
        return new java.sql.Timestamp(getTimestamp_mid45.CallObject(this, arg0));
    }

    /// <summary>
    /// Reports the Java side's state. The wrapper keeps no closed flag of its own.
    /// </summary>
    public bool isClosed() {
        return isClosed_mid46.CallBoolean(this);
    }

    /// <summary>
    /// The C# byte[] is handed to CallVoid for the [B parameter. Like every update method, this
    /// changes only the current row or the insert row. The database sees the change only after
    /// updateRow or insertRow.
    /// </summary>
    public void updateBytes(int arg0, byte[] arg1) {
        updateBytes_mid47.CallVoid(this, arg0, arg1);
    }

    public void updateBytes(java.lang.String arg0, byte[] arg1) {
        updateBytes_mid48.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Moves to the last row. It returns false when the result set has no rows.
    /// </summary>
    public bool last() {
        return last_mid49.CallBoolean(this);
    }

    /// <summary>
    /// Moves to the first row, and likewise returns false on an empty result set.
    /// </summary>
    public bool first() {
        return first_mid50.CallBoolean(this);
    }

    /// <summary>
    /// Java returns a java.io.Reader, which is an abstract class, so the reference goes into
    /// ReaderJNIImpl.
    /// </summary>
    public java.io.Reader getCharacterStream(java.lang.String arg0) {
        return new java.io.ReaderJNIImpl(getCharacterStream_mid51.CallObject(this, arg0));
    }

    public java.io.Reader getCharacterStream(int arg0) {
        return new java.io.ReaderJNIImpl(getCharacterStream_mid52.CallObject(this, arg0));
    }

    /// <summary>
    /// Row numbers start at 1. The result is 0 when there is no current row, for example before the
    /// first row or after the last.
    /// </summary>
    public int getRow() {
        return getRow_mid53.CallInt(this);
    }

    /// <summary>
    /// Warnings pile up until clearWarnings is called. The head of the chain is wrapped in
    /// java.sql.SQLWarning.
    /// </summary>
    public java.sql.SQLWarning getWarnings() {
        return new java.sql.SQLWarning(getWarnings_mid54.CallObject(this));
    }

    /// <summary>
    /// Index form with no scale. The result is wrapped as java.math.BigDecimal.
    /// </summary>
    public java.math.BigDecimal getBigDecimal(int arg0) {
        return new java.math.BigDecimal(getBigDecimal_mid55.CallObject(this, arg0));
    }

    /// <summary>
    /// The first int is the column index and the second the scale. For example, (2, 3) reads column
    /// 2 with three digits after the point.
    /// </summary>
    public java.math.BigDecimal getBigDecimal(int arg0, int arg1) {
        return new java.math.BigDecimal(getBigDecimal_mid56.CallObject(this, arg0, arg1));
    }

    /// <summary>
    /// Label form with a scale, matching the (Ljava/lang/String;I) descriptor.
    /// </summary>
    public java.math.BigDecimal getBigDecimal(java.lang.String arg0, int arg1) {
        return new java.math.BigDecimal(getBigDecimal_mid57.CallObject(this, arg0, arg1));
    }

    public java.math.BigDecimal getBigDecimal(java.lang.String arg0) {
        return new java.math.BigDecimal(getBigDecimal_mid58.CallObject(this, arg0));
    }

    /// <summary>
    /// True only while the cursor is on row 1.
    /// </summary>
    public bool isFirst() {
        return isFirst_mid59.CallBoolean(this);
    }

    /// <summary>
    /// Moves by a signed offset from the current row. From row 5, relative(-2) lands on row 3 and
    /// relative(0) stays put. It returns false if the move leaves the rows.
    /// </summary>
    public bool relative(int arg0) {
        return relative_mid60.CallBoolean(this, arg0);
    }

    /// <summary>
    /// Stages a Time value for the indexed column. It is written only by updateRow or insertRow.
    /// </summary>
    public void updateTime(int arg0, java.sql.Time arg1) {
        updateTime_mid61.CallVoid(this, arg0, arg1);
    }

    public void updateTime(java.lang.String arg0, java.sql.Time arg1) {
        updateTime_mid62.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Positive numbers count from the start and negative ones from the end. absolute(1) is the
    /// first row, absolute(-1) the last, and absolute(0) places the cursor before the first row.
    /// </summary>
    public bool absolute(int arg0) {
        return absolute_mid63.CallBoolean(this, arg0);
    }

    /// <summary>
    /// Puts the cursor past the last row, so a later previous call lands on the last row.
    /// </summary>
    public void afterLast() {
        afterLast_mid64.CallVoid(this);
    }

    /// <summary>
    /// Puts the cursor back before the first row, so the next call to next reads row 1 again.
    /// </summary>
    public void beforeFirst() {
        beforeFirst_mid65.CallVoid(this);
    }

    /// <summary>
    /// Drops changes staged with update methods on the current row. It has an effect only if called
    /// before updateRow.
    /// </summary>
    public void cancelRowUpdates() {
        cancelRowUpdates_mid66.CallVoid(this);
    }

    /// <summary>
    /// After this call, getWarnings has nothing to return until new warnings are raised.
    /// </summary>
    public void clearWarnings() {
        clearWarnings_mid67.CallVoid(this);
    }

    /// <summary>
    /// Deletes the current row from the result set and from the database. It cannot be used on the
    /// insert row.
    /// </summary>
    public void deleteRow() {
        deleteRow_mid68.CallVoid(this);
    }

    /// <summary>
    /// Maps a label to its 1-based index. If the label names the third column, it returns 3.
    /// </summary>
    public int findColumn(java.lang.String arg0) {
        return findColumn_mid69.CallInt(this, arg0);
    }

    /// <summary>
    /// Java returns java.io.InputStream, an abstract class, so every stream getter wraps its result
    /// in InputStreamJNIImpl.
    /// </summary>
    public java.io.InputStream getAsciiStream(int arg0) {
        return new java.io.InputStreamJNIImpl(getAsciiStream_mid70.CallObject(this, arg0));
    }

    public java.io.InputStream getAsciiStream(java.lang.String arg0) {
        return new java.io.InputStreamJNIImpl(getAsciiStream_mid71.CallObject(this, arg0));
    }

    /// <summary>
    /// Binary stream by label. Uses mid72, which was looked up before the index form.
    /// </summary>
    public java.io.InputStream getBinaryStream(java.lang.String arg0) {
        return new java.io.InputStreamJNIImpl(getBinaryStream_mid72.CallObject(this, arg0));
    }

    public java.io.InputStream getBinaryStream(int arg0) {
        return new java.io.InputStreamJNIImpl(getBinaryStream_mid73.CallObject(this, arg0));
    }

    /// <summary>
    /// Blob and Clob are Java interfaces, so their results go into BlobJNIImpl and ClobJNIImpl.
    /// </summary>
    public java.sql.Blob getBlob(java.lang.String arg0) {
        return new java.sql.BlobJNIImpl(getBlob_mid74.CallObject(this, arg0));
    }

    public java.sql.Blob getBlob(int arg0) {
        return new java.sql.BlobJNIImpl(getBlob_mid75.CallObject(this, arg0));
    }

    public java.sql.Clob getClob(java.lang.String arg0) {
        return new java.sql.ClobJNIImpl(getClob_mid76.CallObject(this, arg0));
    }

    public java.sql.Clob getClob(int arg0) {
        return new java.sql.ClobJNIImpl(getClob_mid77.CallObject(this, arg0));
    }

    /// <summary>
    /// Returns CONCUR_READ_ONLY (1007) or CONCUR_UPDATABLE (1008). The update methods depend on the
    /// updatable value.
    /// </summary>
    public int getConcurrency() {
        return getConcurrency_mid78.CallInt(this);
    }

    /// <summary>
    /// Wraps the cursor name as a java.lang.String.
    /// </summary>
    public java.lang.String getCursorName() {
        return new java.lang.String(getCursorName_mid79.CallObject(this));
    }

    /// <summary>
    /// Returns the current fetch size hint, which setFetchSize changes.
    /// </summary>
    public int getFetchSize() {
        return getFetchSize_mid80.CallInt(this);
    }

    /// <summary>
    /// Returns HOLD_CURSORS_OVER_COMMIT (1) or CLOSE_CURSORS_AT_COMMIT (2).
    /// </summary>
    public int getHoldability() {
        return getHoldability_mid81.CallInt(this);
    }

    /// <summary>
    /// Column count, names and types come from the wrapped metadata object.
    /// </summary>
    public java.sql.ResultSetMetaData getMetaData() {
        return new java.sql.ResultSetMetaDataJNIImpl(getMetaData_mid82.CallObject(this));
    }

    /// <summary>
    /// National character stream by index, wrapped in ReaderJNIImpl like getCharacterStream.
    /// </summary>
    public java.io.Reader getNCharacterStream(int arg0) {
        return new java.io.ReaderJNIImpl(getNCharacterStream_mid83.CallObject(this, arg0));
    }

    public java.io.Reader getNCharacterStream(java.lang.String arg0) {
        return new java.io.ReaderJNIImpl(getNCharacterStream_mid84.CallObject(this, arg0));
    }

    /// <summary>
    /// NClob is an interface, so the result goes into NClobJNIImpl.
    /// </summary>
    public java.sql.NClob getNClob(int arg0) {
        return new java.sql.NClobJNIImpl(getNClob_mid85.CallObject(this, arg0));
    }

    public java.sql.NClob getNClob(java.lang.String arg0) {
        return new java.sql.NClobJNIImpl(getNClob_mid86.CallObject(this, arg0));
    }

    /// <summary>
    /// National string by index. Like getString, it returns a java.lang.String wrapper.
    /// </summary>
    public java.lang.String getNString(int arg0) {
        return new java.lang.String(getNString_mid87.CallObject(this, arg0));
    }

    public java.lang.String getNString(java.lang.String arg0) {
        return new java.lang.String(getNString_mid88.CallObject(this, arg0));
    }

    /// <summary>
    /// RowId is an interface, so the result goes into RowIdJNIImpl.
    /// </summary>
    public java.sql.RowId getRowId(java.lang.String arg0) {
        return new java.sql.RowIdJNIImpl(getRowId_mid89.CallObject(this, arg0));
    }

    public java.sql.RowId getRowId(int arg0) {
        return new java.sql.RowIdJNIImpl(getRowId_mid90.CallObject(this, arg0));
    }

    /// <summary>
    /// SQLXML is an interface, so the result goes into SQLXMLJNIImpl.
    /// </summary>
    public java.sql.SQLXML getSQLXML(int arg0) {
        return new java.sql.SQLXMLJNIImpl(getSQLXML_mid91.CallObject(this, arg0));
    }

    public java.sql.SQLXML getSQLXML(java.lang.String arg0) {
        return new java.sql.SQLXMLJNIImpl(getSQLXML_mid92.CallObject(this, arg0));
    }

    /// <summary>
    /// Each call builds a fresh StatementJNIImpl around the Java statement. Two results can be
    /// different C# objects even when they wrap the same statement.
    /// </summary>
    public java.sql.Statement getStatement() {
        return new java.sql.StatementJNIImpl(getStatement_mid93.CallObject(this));
    }

    /// <summary>
    /// Label form of getUnicodeStream, wrapped like the other stream getters.
    /// </summary>
    public java.io.InputStream getUnicodeStream(java.lang.String arg0) {
        return new java.io.InputStreamJNIImpl(getUnicodeStream_mid94.CallObject(this, arg0));
    }

    public java.io.InputStream getUnicodeStream(int arg0) {
        return new java.io.InputStreamJNIImpl(getUnicodeStream_mid95.CallObject(this, arg0));
    }

    /// <summary>
    /// The expected call order is moveToInsertRow, then update methods for the columns, then
    /// insertRow, then moveToCurrentRow to return.
    /// </summary>
    public void insertRow() {
        insertRow_mid96.CallVoid(this);
    }

    /// <summary>
    /// True when the cursor is past the last row, for example after next has returned false.
    /// </summary>
    public bool isAfterLast() {
        return isAfterLast_mid97.CallBoolean(this);
    }

    /// <summary>
    /// True before the first row, which is the cursor's position before the first next call.
    /// </summary>
    public bool isBeforeFirst() {
        return isBeforeFirst_mid98.CallBoolean(this);
    }

    /// <summary>
    /// True only while the cursor is on the final row.
    /// </summary>
    public bool isLast() {
        return isLast_mid99.CallBoolean(this);
    }

    /// <summary>
    /// Returns from the insert row to the row that was current before moveToInsertRow.
    /// </summary>
    public void moveToCurrentRow() {
        moveToCurrentRow_mid100.CallVoid(this);
    }

    /// <summary>
    /// Moves to a staging row for new data. Update calls made there fill it until insertRow.
    /// </summary>
    public void moveToInsertRow() {
        moveToInsertRow_mid101.CallVoid(this);
    }

    /// <summary>
    /// Reloads the current row from the database. It cannot be used on the insert row.
    /// </summary>
    public void refreshRow() {
        refreshRow_mid102.CallVoid(this);
    }

    /// <summary>
    /// rowDeleted, rowInserted and rowUpdated report on the current row, as detected by the driver.
    /// </summary>
    public bool rowDeleted() {
        return rowDeleted_mid103.CallBoolean(this);
    }

    public bool rowInserted() {
        return rowInserted_mid104.CallBoolean(this);
    }

    public bool rowUpdated() {
        return rowUpdated_mid105.CallBoolean(this);
    }

    /// <summary>
    /// Stages a java.sql.Array value for the labelled column.
    /// </summary>
    public void updateArray(java.lang.String arg0, java.sql.Array arg1) {
        updateArray_mid106.CallVoid(this, arg0, arg1);
    }

    public void updateArray(int arg0, java.sql.Array arg1) {
        updateArray_mid107.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// With an int length, C# overload resolution picks this (I) form. For example,
    /// updateAsciiStream("c", s, 10) calls mid108, while a long argument such as 10L calls the (J)
    /// form mid110.
    /// </summary>
    public void updateAsciiStream(java.lang.String arg0, java.io.InputStream arg1, int arg2) {
        updateAsciiStream_mid108.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// No-length form. The driver reads the stream until it ends.
    /// </summary>
    public void updateAsciiStream(int arg0, java.io.InputStream arg1) {
        updateAsciiStream_mid109.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Long-length form, for lengths beyond the int range.
    /// </summary>
    public void updateAsciiStream(java.lang.String arg0, java.io.InputStream arg1, long arg2) {
        updateAsciiStream_mid110.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Label form with no length, mapped to mid111.
    /// </summary>
    public void updateAsciiStream(java.lang.String arg0, java.io.InputStream arg1) {
        updateAsciiStream_mid111.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Index form with an int length. Suffix mid112 sits between the label forms in lookup order.
    /// </summary>
    public void updateAsciiStream(int arg0, java.io.InputStream arg1, int arg2) {
        updateAsciiStream_mid112.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Index form with a long length, mapped to mid113.
    /// </summary>
    public void updateAsciiStream(int arg0, java.io.InputStream arg1, long arg2) {
        updateAsciiStream_mid113.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Stages a BigDecimal for the labelled column. The index form follows.
    /// </summary>
    public void updateBigDecimal(java.lang.String arg0, java.math.BigDecimal arg1) {
        updateBigDecimal_mid114.CallVoid(this, arg0, arg1);
    }

    public void updateBigDecimal(int arg0, java.math.BigDecimal arg1) {
        updateBigDecimal_mid115.CallVoid(this, arg0, arg1);
    }

    public void updateBinaryStream(java.lang.String arg0, java.io.InputStream arg1, int arg2) {
        updateBinaryStream_mid116.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateBinaryStream(int arg0, java.io.InputStream arg1, int arg2) {
        updateBinaryStream_mid117.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateBinaryStream(int arg0, java.io.InputStream arg1) {
        updateBinaryStream_mid118.CallVoid(this, arg0, arg1);
    }

    public void updateBinaryStream(java.lang.String arg0, java.io.InputStream arg1) {
        updateBinaryStream_mid119.CallVoid(this, arg0, arg1);
    }

    public void updateBinaryStream(int arg0, java.io.InputStream arg1, long arg2) {
        updateBinaryStream_mid120.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateBinaryStream(java.lang.String arg0, java.io.InputStream arg1, long arg2) {
        updateBinaryStream_mid121.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// The updateBlob overloads take either an InputStream, with or without a long length, or a
    /// Blob object. Each of the six has its own ID.
    /// </summary>
    public void updateBlob(java.lang.String arg0, java.io.InputStream arg1) {
        updateBlob_mid122.CallVoid(this, arg0, arg1);
    }

    public void updateBlob(java.lang.String arg0, java.sql.Blob arg1) {
        updateBlob_mid123.CallVoid(this, arg0, arg1);
    }

    public void updateBlob(int arg0, java.sql.Blob arg1) {
        updateBlob_mid124.CallVoid(this, arg0, arg1);
    }

    public void updateBlob(int arg0, java.io.InputStream arg1, long arg2) {
        updateBlob_mid125.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateBlob(int arg0, java.io.InputStream arg1) {
        updateBlob_mid126.CallVoid(this, arg0, arg1);
    }

    public void updateBlob(java.lang.String arg0, java.io.InputStream arg1, long arg2) {
        updateBlob_mid127.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Stages a boolean for the labelled column. The descriptor is (Ljava/lang/String;Z)V.
    /// </summary>
    public void updateBoolean(java.lang.String arg0, bool arg1) {
        updateBoolean_mid128.CallVoid(this, arg0, arg1);
    }

    public void updateBoolean(int arg0, bool arg1) {
        updateBoolean_mid129.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The (IB)V descriptor takes a column index and a Java byte.
    /// </summary>
    public void updateByte(int arg0, byte arg1) {
        updateByte_mid130.CallVoid(this, arg0, arg1);
    }

    public void updateByte(java.lang.String arg0, byte arg1) {
        updateByte_mid131.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The updateCharacterStream overloads take a Reader with no length, an int length or a long
    /// length. C# resolves which one applies from the static type of the last argument.
    /// </summary>
    public void updateCharacterStream(int arg0, java.io.Reader arg1, int arg2) {
        updateCharacterStream_mid132.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateCharacterStream(java.lang.String arg0, java.io.Reader arg1) {
        updateCharacterStream_mid133.CallVoid(this, arg0, arg1);
    }

    public void updateCharacterStream(java.lang.String arg0, java.io.Reader arg1, int arg2) {
        updateCharacterStream_mid134.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateCharacterStream(java.lang.String arg0, java.io.Reader arg1, long arg2) {
        updateCharacterStream_mid135.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateCharacterStream(int arg0, java.io.Reader arg1, long arg2) {
        updateCharacterStream_mid136.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateCharacterStream(int arg0, java.io.Reader arg1) {
        updateCharacterStream_mid137.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The updateClob overloads take either a Reader, with or without a long length, or a Clob.
    /// </summary>
    public void updateClob(java.lang.String arg0, java.io.Reader arg1) {
        updateClob_mid138.CallVoid(this, arg0, arg1);
    }

    public void updateClob(int arg0, java.io.Reader arg1, long arg2) {
        updateClob_mid139.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateClob(int arg0, java.sql.Clob arg1) {
        updateClob_mid140.CallVoid(this, arg0, arg1);
    }

    public void updateClob(int arg0, java.io.Reader arg1) {
        updateClob_mid141.CallVoid(this, arg0, arg1);
    }

    public void updateClob(java.lang.String arg0, java.sql.Clob arg1) {
        updateClob_mid142.CallVoid(this, arg0, arg1);
    }

    public void updateClob(java.lang.String arg0, java.io.Reader arg1, long arg2) {
        updateClob_mid143.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Stages a java.sql.Date for the labelled column.
    /// </summary>
    public void updateDate(java.lang.String arg0, java.sql.Date arg1) {
        updateDate_mid144.CallVoid(this, arg0, arg1);
    }

    public void updateDate(int arg0, java.sql.Date arg1) {
        updateDate_mid145.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages a double. The (Ljava/lang/String;D)V descriptor carries the full 64-bit value.
    /// </summary>
    public void updateDouble(java.lang.String arg0, double arg1) {
        updateDouble_mid146.CallVoid(this, arg0, arg1);
    }

    public void updateDouble(int arg0, double arg1) {
        updateDouble_mid147.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages a float. Java float matches C# float, so nothing is converted.
    /// </summary>
    public void updateFloat(java.lang.String arg0, float arg1) {
        updateFloat_mid148.CallVoid(this, arg0, arg1);
    }

    public void updateFloat(int arg0, float arg1) {
        updateFloat_mid149.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Both arguments are int, the index first and the value second. Swapping them still compiles
    /// and writes the index into the wrong column.
    /// </summary>
    public void updateInt(int arg0, int arg1) {
        updateInt_mid150.CallVoid(this, arg0, arg1);
    }

    public void updateInt(java.lang.String arg0, int arg1) {
        updateInt_mid151.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The index form pairs an int index with a 64-bit long value, as in (IJ)V.
    /// </summary>
    public void updateLong(int arg0, long arg1) {
        updateLong_mid152.CallVoid(this, arg0, arg1);
    }

    public void updateLong(java.lang.String arg0, long arg1) {
        updateLong_mid153.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The updateNCharacterStream overloads come only with a long length or no length. There is no
    /// int length form.
    /// </summary>
    public void updateNCharacterStream(int arg0, java.io.Reader arg1, long arg2) {
        updateNCharacterStream_mid154.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateNCharacterStream(java.lang.String arg0, java.io.Reader arg1, long arg2) {
        updateNCharacterStream_mid155.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateNCharacterStream(int arg0, java.io.Reader arg1) {
        updateNCharacterStream_mid156.CallVoid(this, arg0, arg1);
    }

    public void updateNCharacterStream(java.lang.String arg0, java.io.Reader arg1) {
        updateNCharacterStream_mid157.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The updateNClob overloads take a Reader, with or without a long length, or an NClob.
    /// </summary>
    public void updateNClob(java.lang.String arg0, java.io.Reader arg1) {
        updateNClob_mid158.CallVoid(this, arg0, arg1);
    }

    public void updateNClob(java.lang.String arg0, java.io.Reader arg1, long arg2) {
        updateNClob_mid159.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateNClob(int arg0, java.sql.NClob arg1) {
        updateNClob_mid160.CallVoid(this, arg0, arg1);
    }

    public void updateNClob(java.lang.String arg0, java.sql.NClob arg1) {
        updateNClob_mid161.CallVoid(this, arg0, arg1);
    }

    public void updateNClob(int arg0, java.io.Reader arg1) {
        updateNClob_mid162.CallVoid(this, arg0, arg1);
    }

    public void updateNClob(int arg0, java.io.Reader arg1, long arg2) {
        updateNClob_mid163.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Both parameters are java.lang.String: the column label first, then the value.
    /// </summary>
    public void updateNString(java.lang.String arg0, java.lang.String arg1) {
        updateNString_mid164.CallVoid(this, arg0, arg1);
    }

    public void updateNString(int arg0, java.lang.String arg1) {
        updateNString_mid165.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages SQL NULL for the labelled column. There is no value argument.
    /// </summary>
    public void updateNull(java.lang.String arg0) {
        updateNull_mid166.CallVoid(this, arg0);
    }

    public void updateNull(int arg0) {
        updateNull_mid167.CallVoid(this, arg0);
    }

    /// <summary>
    /// The trailing int is passed as the third Java argument to the
    /// (Ljava/lang/String;Ljava/lang/Object;I)V ID.
    /// </summary>
    public void updateObject(java.lang.String arg0, java.lang.Object arg1, int arg2) {
        updateObject_mid168.CallVoid(this, arg0, arg1, arg2);
    }

    public void updateObject(int arg0, java.lang.Object arg1, int arg2) {
        updateObject_mid169.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Two-argument form with no trailing int.
    /// </summary>
    public void updateObject(int arg0, java.lang.Object arg1) {
        updateObject_mid170.CallVoid(this, arg0, arg1);
    }

    public void updateObject(java.lang.String arg0, java.lang.Object arg1) {
        updateObject_mid171.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages a Ref for the indexed column.
    /// </summary>
    public void updateRef(int arg0, java.sql.Ref arg1) {
        updateRef_mid172.CallVoid(this, arg0, arg1);
    }

    public void updateRef(java.lang.String arg0, java.sql.Ref arg1) {
        updateRef_mid173.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Writes staged changes to the current row in the database. On the insert row, insertRow does
    /// this job instead.
    /// </summary>
    public void updateRow() {
        updateRow_mid174.CallVoid(this);
    }

    /// <summary>
    /// Stages a RowId for the labelled column.
    /// </summary>
    public void updateRowId(java.lang.String arg0, java.sql.RowId arg1) {
        updateRowId_mid175.CallVoid(this, arg0, arg1);
    }

    public void updateRowId(int arg0, java.sql.RowId arg1) {
        updateRowId_mid176.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages an SQLXML value for the labelled column.
    /// </summary>
    public void updateSQLXML(java.lang.String arg0, java.sql.SQLXML arg1) {
        updateSQLXML_mid177.CallVoid(this, arg0, arg1);
    }

    public void updateSQLXML(int arg0, java.sql.SQLXML arg1) {
        updateSQLXML_mid178.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages a short for the indexed column. (IS)V matches the C# types one to one.
    /// </summary>
    public void updateShort(int arg0, short arg1) {
        updateShort_mid179.CallVoid(this, arg0, arg1);
    }

    public void updateShort(java.lang.String arg0, short arg1) {
        updateShort_mid180.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Both parameters are java.lang.String: the label first, then the value.
    /// </summary>
    public void updateString(java.lang.String arg0, java.lang.String arg1) {
        updateString_mid181.CallVoid(this, arg0, arg1);
    }

    public void updateString(int arg0, java.lang.String arg1) {
        updateString_mid182.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Stages a Timestamp for the indexed column.
    /// </summary>
    public void updateTimestamp(int arg0, java.sql.Timestamp arg1) {
        updateTimestamp_mid183.CallVoid(this, arg0, arg1);
    }

    public void updateTimestamp(java.lang.String arg0, java.sql.Timestamp arg1) {
        updateTimestamp_mid184.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Refers to the last column read by a getter. Call it after that getter and before any other
    /// read.
    /// </summary>
    public bool wasNull() {
        return wasNull_mid185.CallBoolean(this);
    }

    /// <summary>
    /// Returns a FETCH_ value from 1000 to 1002.
    /// </summary>
    public int getFetchDirection() {
        return getFetchDirection_mid186.CallInt(this);
    }

    /// <summary>
    /// Expects one of FETCH_FORWARD, FETCH_REVERSE or FETCH_UNKNOWN (1000 to 1002). The value goes
    /// to Java with no check on this side.
    /// </summary>
    public void setFetchDirection(int arg0) {
        setFetchDirection_mid187.CallVoid(this, arg0);
    }

    /// <summary>
    /// A row count hint for the driver. Zero leaves the choice to the driver.
    /// </summary>
    public void setFetchSize(int arg0) {
        setFetchSize_mid188.CallVoid(this, arg0);
    }

    /// <summary>
    /// The result is wrapped as plain java.lang.Object, so callers wrap it again in the interface
    /// type they asked for.
    /// </summary>
    public java.lang.Object unwrap(java.lang.Class arg0) {
        return new java.lang.Object(unwrap_mid189.CallObject(this, arg0));
    }

    /// <summary>
    /// Call this before unwrap to find out whether the Java object can return the requested class.
    /// </summary>
    public bool isWrapperFor(java.lang.Class arg0) {
        return isWrapperFor_mid190.CallBoolean(this, arg0);
    }
}
}
