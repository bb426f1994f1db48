/*
 * Lets .NET code drive a Java JDBC callable statement through JNI. The static constructor resolves
 * the java/sql/CallableStatement class once and stores one method ID per Java overload in a static
 * readonly field. Each instance method casts itself to JObject and passes its arguments to the
 * matching ID's typed Call method, such as CallObject, CallInt or CallVoid. A returned object
 * handle is then wrapped in a fresh .NET wrapper, and a returned Java array is copied into a
 * managed array. The only state is those shared static IDs plus the handle each instance is
 * constructed with, so the type initializer must succeed before any member can run.
 */
namespace java.sql {
	/// <summary>
	/// Wraps a reference to a Java object that implements java.sql.CallableStatement. Every member
	/// forwards to the Java method with the matching name and JNI signature, so behaviour, errors
	/// and parameter rules come from the Java driver rather than from this class.
	/// </summary>
	public sealed class CallableStatementJNIImpl : java.lang.Object, CallableStatement, PreparedStatement, Statement, Wrapper, java.lang.AutoCloseable {
		/// <summary>
		/// Holds the resolved interface class. It is assigned first in the static constructor
		/// because every GetMethod lookup below is made on it, and the JClass property hands out
		/// this same reference.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Each method ID field is named after its Java method plus a running counter that follows
		/// the order of lookup in the static constructor. Overloads of one name differ only in that
		/// number, for example getObject_mid0 to getObject_mid5 for six getObject signatures.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getObject_mid0;
		private static readonly Caffeine.Jni.JMethod getObject_mid1;
		private static readonly Caffeine.Jni.JMethod getObject_mid2;
		private static readonly Caffeine.Jni.JMethod getObject_mid3;
		private static readonly Caffeine.Jni.JMethod getObject_mid4;
		private static readonly Caffeine.Jni.JMethod getObject_mid5;
		private static readonly Caffeine.Jni.JMethod getBoolean_mid6;
		private static readonly Caffeine.Jni.JMethod getBoolean_mid7;
		private static readonly Caffeine.Jni.JMethod getByte_mid8;
		private static readonly Caffeine.Jni.JMethod getByte_mid9;
		private static readonly Caffeine.Jni.JMethod getShort_mid10;
		private static readonly Caffeine.Jni.JMethod getShort_mid11;
		private static readonly Caffeine.Jni.JMethod getInt_mid12;
		private static readonly Caffeine.Jni.JMethod getInt_mid13;
		private static readonly Caffeine.Jni.JMethod getLong_mid14;
		private static readonly Caffeine.Jni.JMethod getLong_mid15;
		private static readonly Caffeine.Jni.JMethod getFloat_mid16;
		private static readonly Caffeine.Jni.JMethod getFloat_mid17;
		private static readonly Caffeine.Jni.JMethod getDouble_mid18;
		private static readonly Caffeine.Jni.JMethod getDouble_mid19;
		private static readonly Caffeine.Jni.JMethod getBytes_mid20;
		private static readonly Caffeine.Jni.JMethod getBytes_mid21;
		private static readonly Caffeine.Jni.JMethod getArray_mid22;
		private static readonly Caffeine.Jni.JMethod getArray_mid23;
		private static readonly Caffeine.Jni.JMethod getURL_mid24;
		private static readonly Caffeine.Jni.JMethod getURL_mid25;
		/// <summary>
		/// From setBoolean_mid26 through setString_mid105, every setter field binds the form whose
		/// first Java parameter is a String parameter name. The index-based setters of the same
		/// names come later, from setBoolean_mid113 onward.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod setBoolean_mid26;
		private static readonly Caffeine.Jni.JMethod setByte_mid27;
		private static readonly Caffeine.Jni.JMethod setDouble_mid28;
		private static readonly Caffeine.Jni.JMethod setFloat_mid29;
		private static readonly Caffeine.Jni.JMethod setInt_mid30;
		private static readonly Caffeine.Jni.JMethod setLong_mid31;
		private static readonly Caffeine.Jni.JMethod setShort_mid32;
		private static readonly Caffeine.Jni.JMethod setTimestamp_mid33;
		private static readonly Caffeine.Jni.JMethod setTimestamp_mid34;
		private static readonly Caffeine.Jni.JMethod getString_mid35;
		private static readonly Caffeine.Jni.JMethod getString_mid36;
		private static readonly Caffeine.Jni.JMethod getRef_mid37;
		private static readonly Caffeine.Jni.JMethod getRef_mid38;
		private static readonly Caffeine.Jni.JMethod setURL_mid39;
		private static readonly Caffeine.Jni.JMethod getDate_mid40;
		private static readonly Caffeine.Jni.JMethod getDate_mid41;
		private static readonly Caffeine.Jni.JMethod getDate_mid42;
		private static readonly Caffeine.Jni.JMethod getDate_mid43;
		private static readonly Caffeine.Jni.JMethod getTime_mid44;
		private static readonly Caffeine.Jni.JMethod getTime_mid45;
		private static readonly Caffeine.Jni.JMethod getTime_mid46;
		private static readonly Caffeine.Jni.JMethod getTime_mid47;
		private static readonly Caffeine.Jni.JMethod setTime_mid48;
		private static readonly Caffeine.Jni.JMethod setTime_mid49;
		private static readonly Caffeine.Jni.JMethod getTimestamp_mid50;
		private static readonly Caffeine.Jni.JMethod getTimestamp_mid51;
		private static readonly Caffeine.Jni.JMethod getTimestamp_mid52;
		private static readonly Caffeine.Jni.JMethod getTimestamp_mid53;
		private static readonly Caffeine.Jni.JMethod setObject_mid54;
		private static readonly Caffeine.Jni.JMethod setObject_mid55;
		private static readonly Caffeine.Jni.JMethod setObject_mid56;
		private static readonly Caffeine.Jni.JMethod getCharacterStream_mid57;
		private static readonly Caffeine.Jni.JMethod getCharacterStream_mid58;
		private static readonly Caffeine.Jni.JMethod setCharacterStream_mid59;
		private static readonly Caffeine.Jni.JMethod setCharacterStream_mid60;
		private static readonly Caffeine.Jni.JMethod setCharacterStream_mid61;
		private static readonly Caffeine.Jni.JMethod setBytes_mid62;
		private static readonly Caffeine.Jni.JMethod setDate_mid63;
		private static readonly Caffeine.Jni.JMethod setDate_mid64;
		private static readonly Caffeine.Jni.JMethod getBigDecimal_mid65;
		private static readonly Caffeine.Jni.JMethod getBigDecimal_mid66;
		private static readonly Caffeine.Jni.JMethod getBigDecimal_mid67;
		private static readonly Caffeine.Jni.JMethod getBlob_mid68;
		private static readonly Caffeine.Jni.JMethod getBlob_mid69;
		private static readonly Caffeine.Jni.JMethod getClob_mid70;
		private static readonly Caffeine.Jni.JMethod getClob_mid71;
		private static readonly Caffeine.Jni.JMethod getNCharacterStream_mid72;
		private static readonly Caffeine.Jni.JMethod getNCharacterStream_mid73;
		private static readonly Caffeine.Jni.JMethod getNClob_mid74;
		private static readonly Caffeine.Jni.JMethod getNClob_mid75;
		private static readonly Caffeine.Jni.JMethod getNString_mid76;
		private static readonly Caffeine.Jni.JMethod getNString_mid77;
		private static readonly Caffeine.Jni.JMethod getRowId_mid78;
		private static readonly Caffeine.Jni.JMethod getRowId_mid79;
		private static readonly Caffeine.Jni.JMethod getSQLXML_mid80;
		private static readonly Caffeine.Jni.JMethod getSQLXML_mid81;
		private static readonly Caffeine.Jni.JMethod setAsciiStream_mid82;
		private static readonly Caffeine.Jni.JMethod setAsciiStream_mid83;
		private static readonly Caffeine.Jni.JMethod setAsciiStream_mid84;
		private static readonly Caffeine.Jni.JMethod setBigDecimal_mid85;
		private static readonly Caffeine.Jni.JMethod setBinaryStream_mid86;
		private static readonly Caffeine.Jni.JMethod setBinaryStream_mid87;
		private static readonly Caffeine.Jni.JMethod setBinaryStream_mid88;
		private static readonly Caffeine.Jni.JMethod setBlob_mid89;
		private static readonly Caffeine.Jni.JMethod setBlob_mid90;
		private static readonly Caffeine.Jni.JMethod setBlob_mid91;
		private static readonly Caffeine.Jni.JMethod setClob_mid92;
		private static readonly Caffeine.Jni.JMethod setClob_mid93;
		private static readonly Caffeine.Jni.JMethod setClob_mid94;
		private static readonly Caffeine.Jni.JMethod setNCharacterStream_mid95;
		private static readonly Caffeine.Jni.JMethod setNCharacterStream_mid96;
		private static readonly Caffeine.Jni.JMethod setNClob_mid97;
		private static readonly Caffeine.Jni.JMethod setNClob_mid98;
		private static readonly Caffeine.Jni.JMethod setNClob_mid99;
		private static readonly Caffeine.Jni.JMethod setNString_mid100;
		private static readonly Caffeine.Jni.JMethod setNull_mid101;
		private static readonly Caffeine.Jni.JMethod setNull_mid102;
		private static readonly Caffeine.Jni.JMethod setRowId_mid103;
		private static readonly Caffeine.Jni.JMethod setSQLXML_mid104;
		private static readonly Caffeine.Jni.JMethod setString_mid105;
		private static readonly Caffeine.Jni.JMethod wasNull_mid106;
		/// <summary>
		/// Six registerOutParameter IDs cover index or name, each combined with nothing extra, a
		/// scale int, or a type-name String. C# overload resolution on the argument types decides
		/// which one a call reaches.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod registerOutParameter_mid107;
		private static readonly Caffeine.Jni.JMethod registerOutParameter_mid108;
		private static readonly Caffeine.Jni.JMethod registerOutParameter_mid109;
		private static readonly Caffeine.Jni.JMethod registerOutParameter_mid110;
		private static readonly Caffeine.Jni.JMethod registerOutParameter_mid111;
		private static readonly Caffeine.Jni.JMethod registerOutParameter_mid112;
		/// <summary>
		/// From here to setString_mid162, every setter field binds the form that takes a parameter
		/// index as its first argument. These are the setters Java declares on PreparedStatement.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod setBoolean_mid113;
		private static readonly Caffeine.Jni.JMethod setByte_mid114;
		private static readonly Caffeine.Jni.JMethod setDouble_mid115;
		private static readonly Caffeine.Jni.JMethod setFloat_mid116;
		private static readonly Caffeine.Jni.JMethod setInt_mid117;
		private static readonly Caffeine.Jni.JMethod setLong_mid118;
		private static readonly Caffeine.Jni.JMethod setShort_mid119;
		private static readonly Caffeine.Jni.JMethod setTimestamp_mid120;
		private static readonly Caffeine.Jni.JMethod setTimestamp_mid121;
		private static readonly Caffeine.Jni.JMethod setURL_mid122;
		private static readonly Caffeine.Jni.JMethod setTime_mid123;
		private static readonly Caffeine.Jni.JMethod setTime_mid124;
		/// <summary>
		/// execute_mid125 is the no-argument execute, while the String-taking execute IDs are
		/// mid170 to mid173. The counter therefore does not keep overloads of one name together, so
		/// look for a field by its full name.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod execute_mid125;
		private static readonly Caffeine.Jni.JMethod setArray_mid126;
		private static readonly Caffeine.Jni.JMethod setObject_mid127;
		private static readonly Caffeine.Jni.JMethod setObject_mid128;
		private static readonly Caffeine.Jni.JMethod setObject_mid129;
		private static readonly Caffeine.Jni.JMethod setCharacterStream_mid130;
		private static readonly Caffeine.Jni.JMethod setCharacterStream_mid131;
		private static readonly Caffeine.Jni.JMethod setCharacterStream_mid132;
		private static readonly Caffeine.Jni.JMethod setBytes_mid133;
		private static readonly Caffeine.Jni.JMethod setDate_mid134;
		private static readonly Caffeine.Jni.JMethod setDate_mid135;
		private static readonly Caffeine.Jni.JMethod setRef_mid136;
		private static readonly Caffeine.Jni.JMethod clearParameters_mid137;
		private static readonly Caffeine.Jni.JMethod getMetaData_mid138;
		private static readonly Caffeine.Jni.JMethod setAsciiStream_mid139;
		private static readonly Caffeine.Jni.JMethod setAsciiStream_mid140;
		private static readonly Caffeine.Jni.JMethod setAsciiStream_mid141;
		private static readonly Caffeine.Jni.JMethod setBigDecimal_mid142;
		private static readonly Caffeine.Jni.JMethod setBinaryStream_mid143;
		private static readonly Caffeine.Jni.JMethod setBinaryStream_mid144;
		private static readonly Caffeine.Jni.JMethod setBinaryStream_mid145;
		private static readonly Caffeine.Jni.JMethod setBlob_mid146;
		private static readonly Caffeine.Jni.JMethod setBlob_mid147;
		private static readonly Caffeine.Jni.JMethod setBlob_mid148;
		private static readonly Caffeine.Jni.JMethod setClob_mid149;
		private static readonly Caffeine.Jni.JMethod setClob_mid150;
		private static readonly Caffeine.Jni.JMethod setClob_mid151;
		private static readonly Caffeine.Jni.JMethod setNCharacterStream_mid152;
		private static readonly Caffeine.Jni.JMethod setNCharacterStream_mid153;
		private static readonly Caffeine.Jni.JMethod setNClob_mid154;
		private static readonly Caffeine.Jni.JMethod setNClob_mid155;
		private static readonly Caffeine.Jni.JMethod setNClob_mid156;
		private static readonly Caffeine.Jni.JMethod setNString_mid157;
		private static readonly Caffeine.Jni.JMethod setNull_mid158;
		private static readonly Caffeine.Jni.JMethod setNull_mid159;
		private static readonly Caffeine.Jni.JMethod setRowId_mid160;
		private static readonly Caffeine.Jni.JMethod setSQLXML_mid161;
		private static readonly Caffeine.Jni.JMethod setString_mid162;
		private static readonly Caffeine.Jni.JMethod setUnicodeStream_mid163;
		/// <summary>
		/// executeQuery_mid164, executeUpdate_mid165 and addBatch_mid166 take no arguments and act
		/// on the parameters already set. executeQuery_mid189, executeUpdate_mid190 to mid193 and
		/// addBatch_mid195 take SQL text instead.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod executeQuery_mid164;
		private static readonly Caffeine.Jni.JMethod executeUpdate_mid165;
		private static readonly Caffeine.Jni.JMethod addBatch_mid166;
		private static readonly Caffeine.Jni.JMethod getParameterMetaData_mid167;
		/// <summary>
		/// From close_mid168 to setPoolable_mid209, the IDs bind Statement-level members that do
		/// not address a single statement parameter. Any String they take is SQL text or a cursor
		/// name, not a parameter name.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod close_mid168;
		private static readonly Caffeine.Jni.JMethod getConnection_mid169;
		private static readonly Caffeine.Jni.JMethod execute_mid170;
		private static readonly Caffeine.Jni.JMethod execute_mid171;
		private static readonly Caffeine.Jni.JMethod execute_mid172;
		private static readonly Caffeine.Jni.JMethod execute_mid173;
		private static readonly Caffeine.Jni.JMethod isClosed_mid174;
		private static readonly Caffeine.Jni.JMethod cancel_mid175;
		private static readonly Caffeine.Jni.JMethod getWarnings_mid176;
		private static readonly Caffeine.Jni.JMethod clearWarnings_mid177;
		private static readonly Caffeine.Jni.JMethod getFetchSize_mid178;
		private static readonly Caffeine.Jni.JMethod getMaxRows_mid179;
		private static readonly Caffeine.Jni.JMethod setEscapeProcessing_mid180;
		private static readonly Caffeine.Jni.JMethod setMaxFieldSize_mid181;
		private static readonly Caffeine.Jni.JMethod setMaxRows_mid182;
		private static readonly Caffeine.Jni.JMethod setQueryTimeout_mid183;
		private static readonly Caffeine.Jni.JMethod getMaxFieldSize_mid184;
		private static readonly Caffeine.Jni.JMethod getQueryTimeout_mid185;
		private static readonly Caffeine.Jni.JMethod getFetchDirection_mid186;
		private static readonly Caffeine.Jni.JMethod setFetchDirection_mid187;
		private static readonly Caffeine.Jni.JMethod setFetchSize_mid188;
		private static readonly Caffeine.Jni.JMethod executeQuery_mid189;
		private static readonly Caffeine.Jni.JMethod executeUpdate_mid190;
		private static readonly Caffeine.Jni.JMethod executeUpdate_mid191;
		private static readonly Caffeine.Jni.JMethod executeUpdate_mid192;
		private static readonly Caffeine.Jni.JMethod executeUpdate_mid193;
		private static readonly Caffeine.Jni.JMethod getResultSet_mid194;
		private static readonly Caffeine.Jni.JMethod addBatch_mid195;
		private static readonly Caffeine.Jni.JMethod clearBatch_mid196;
		private static readonly Caffeine.Jni.JMethod closeOnCompletion_mid197;
		private static readonly Caffeine.Jni.JMethod executeBatch_mid198;
		private static readonly Caffeine.Jni.JMethod getGeneratedKeys_mid199;
		private static readonly Caffeine.Jni.JMethod getMoreResults_mid200;
		private static readonly Caffeine.Jni.JMethod getMoreResults_mid201;
		private static readonly Caffeine.Jni.JMethod getResultSetConcurrency_mid202;
		private static readonly Caffeine.Jni.JMethod getResultSetHoldability_mid203;
		private static readonly Caffeine.Jni.JMethod getResultSetType_mid204;
		private static readonly Caffeine.Jni.JMethod getUpdateCount_mid205;
		private static readonly Caffeine.Jni.JMethod isCloseOnCompletion_mid206;
		private static readonly Caffeine.Jni.JMethod isPoolable_mid207;
		private static readonly Caffeine.Jni.JMethod setCursorName_mid208;
		private static readonly Caffeine.Jni.JMethod setPoolable_mid209;
		/// <summary>
		/// unwrap_mid210 and isWrapperFor_mid211 are the two IDs bound for the Wrapper members, and
		/// both take a java.lang.Class argument.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod unwrap_mid210;
		private static readonly Caffeine.Jni.JMethod isWrapperFor_mid211;
		/// <summary>
		/// Runs once per AppDomain, before first use. It resolves the interface class and every
		/// method ID up front, so a missing method or a mistyped signature fails here as a type
		/// initializer exception instead of at call time.
		/// </summary>
		static CallableStatementJNIImpl()
		{
			// The lookup is made on the interface, not on a driver class. The method IDs therefore
			// dispatch through the interface to whatever driver object a wrapper holds.
			clazz = Caffeine.Jni.JClass.ForName("java/sql/CallableStatement");
			// Each signature string has to match the Java overload exactly: parameter types go in
			// parentheses, the return type follows, L...; marks a class and I, J, Z, B, S, F, D
			// mark primitives. For example, "(Ljava/lang/String;I)V" takes a String and an int and
			// returns void.
			getObject_mid0 = clazz.GetMethod("getObject", "(Ljava/lang/String;Ljava/util/Map;)Ljava/lang/Object;");
			// The one-argument form leaves type mapping to the driver's defaults, while
			// getObject_mid0 passes a caller-supplied Map. They are separate Java methods, so each
			// needs its own ID.
			getObject_mid1 = clazz.GetMethod("getObject", "(Ljava/lang/String;)Ljava/lang/Object;");
			// Overloads that differ only in taking a parameter index (I) or a parameter name
			// (Ljava/lang/String;) each get their own method ID. Pairing a wrapper method with the
			// wrong ID would send an argument of the wrong kind across JNI.
			getObject_mid2 = clazz.GetMethod("getObject", "(I)Ljava/lang/Object;");
			// mid3 and mid4 share the leading index and differ only in Map versus Class as the
			// second parameter. Without both lookups, one of the two C# overloads would have no ID
			// to call.
			getObject_mid3 = clazz.GetMethod("getObject", "(ILjava/util/Map;)Ljava/lang/Object;");
			getObject_mid4 = clazz.GetMethod("getObject", "(ILjava/lang/Class;)Ljava/lang/Object;");
			getObject_mid5 = clazz.GetMethod("getObject", "(Ljava/lang/String;Ljava/lang/Class;)Ljava/lang/Object;");
			// Getter pairs are not looked up in a fixed index-then-name order. getShort_mid10 is
			// the index form, while getInt_mid12 is the name form, so pair fields with wrappers by
			// signature, not by position.
			getBoolean_mid6 = clazz.GetMethod("getBoolean", "(Ljava/lang/String;)Z");
			getBoolean_mid7 = clazz.GetMethod("getBoolean", "(I)Z");
			getByte_mid8 = clazz.GetMethod("getByte", "(Ljava/lang/String;)B");
			getByte_mid9 = clazz.GetMethod("getByte", "(I)B");
			getShort_mid10 = clazz.GetMethod("getShort", "(I)S");
			getShort_mid11 = clazz.GetMethod("getShort", "(Ljava/lang/String;)S");
			getInt_mid12 = clazz.GetMethod("getInt", "(Ljava/lang/String;)I");
			getInt_mid13 = clazz.GetMethod("getInt", "(I)I");
			getLong_mid14 = clazz.GetMethod("getLong", "(I)J");
			getLong_mid15 = clazz.GetMethod("getLong", "(Ljava/lang/String;)J");
			getFloat_mid16 = clazz.GetMethod("getFloat", "(I)F");
			getFloat_mid17 = clazz.GetMethod("getFloat", "(Ljava/lang/String;)F");
			getDouble_mid18 = clazz.GetMethod("getDouble", "(Ljava/lang/String;)D");
			getDouble_mid19 = clazz.GetMethod("getDouble", "(I)D");
			// [B in the return type marks a Java byte array. The getBytes wrappers wrap the result
			// in JByteArray before copying it out.
			getBytes_mid20 = clazz.GetMethod("getBytes", "(Ljava/lang/String;)[B");
			getBytes_mid21 = clazz.GetMethod("getBytes", "(I)[B");
			// The return type is part of the JNI signature, so it has to match the declared Java
			// return type exactly, here java/sql/Array.
			getArray_mid22 = clazz.GetMethod("getArray", "(Ljava/lang/String;)Ljava/sql/Array;");
			getArray_mid23 = clazz.GetMethod("getArray", "(I)Ljava/sql/Array;");
			getURL_mid24 = clazz.GetMethod("getURL", "(I)Ljava/net/URL;");
			getURL_mid25 = clazz.GetMethod("getURL", "(Ljava/lang/String;)Ljava/net/URL;");
			// Z is the JNI code for boolean and V marks a void return, so this ID is later called
			// through CallVoid.
			setBoolean_mid26 = clazz.GetMethod("setBoolean", "(Ljava/lang/String;Z)V");
			setByte_mid27 = clazz.GetMethod("setByte", "(Ljava/lang/String;B)V");
			setDouble_mid28 = clazz.GetMethod("setDouble", "(Ljava/lang/String;D)V");
			setFloat_mid29 = clazz.GetMethod("setFloat", "(Ljava/lang/String;F)V");
			setInt_mid30 = clazz.GetMethod("setInt", "(Ljava/lang/String;I)V");
			// J is the JNI code for long, which matches the C# long parameter of the setLong
			// wrapper.
			setLong_mid31 = clazz.GetMethod("setLong", "(Ljava/lang/String;J)V");
			setShort_mid32 = clazz.GetMethod("setShort", "(Ljava/lang/String;S)V");
			// setTimestamp has a Calendar form and a plain form for both name and index. These are
			// the name forms, and the index forms are setTimestamp_mid120 and setTimestamp_mid121.
			setTimestamp_mid33 = clazz.GetMethod("setTimestamp", "(Ljava/lang/String;Ljava/sql/Timestamp;Ljava/util/Calendar;)V");
			setTimestamp_mid34 = clazz.GetMethod("setTimestamp", "(Ljava/lang/String;Ljava/sql/Timestamp;)V");
			getString_mid35 = clazz.GetMethod("getString", "(Ljava/lang/String;)Ljava/lang/String;");
			getString_mid36 = clazz.GetMethod("getString", "(I)Ljava/lang/String;");
			getRef_mid37 = clazz.GetMethod("getRef", "(I)Ljava/sql/Ref;");
			getRef_mid38 = clazz.GetMethod("getRef", "(Ljava/lang/String;)Ljava/sql/Ref;");
			setURL_mid39 = clazz.GetMethod("setURL", "(Ljava/lang/String;Ljava/net/URL;)V");
			// getDate has four IDs: index or name, each with or without a Calendar. They are not
			// looked up in a matching order, so mid40 is index with Calendar while mid42 is index
			// alone.
			getDate_mid40 = clazz.GetMethod("getDate", "(ILjava/util/Calendar;)Ljava/sql/Date;");
			getDate_mid41 = clazz.GetMethod("getDate", "(Ljava/lang/String;)Ljava/sql/Date;");
			getDate_mid42 = clazz.GetMethod("getDate", "(I)Ljava/sql/Date;");
			getDate_mid43 = clazz.GetMethod("getDate", "(Ljava/lang/String;Ljava/util/Calendar;)Ljava/sql/Date;");
			// getTime repeats the four-way split of getDate with its own order: mid44 index with
			// Calendar, mid45 index, mid46 name, mid47 name with Calendar.
			getTime_mid44 = clazz.GetMethod("getTime", "(ILjava/util/Calendar;)Ljava/sql/Time;");
			getTime_mid45 = clazz.GetMethod("getTime", "(I)Ljava/sql/Time;");
			getTime_mid46 = clazz.GetMethod("getTime", "(Ljava/lang/String;)Ljava/sql/Time;");
			getTime_mid47 = clazz.GetMethod("getTime", "(Ljava/lang/String;Ljava/util/Calendar;)Ljava/sql/Time;");
			setTime_mid48 = clazz.GetMethod("setTime", "(Ljava/lang/String;Ljava/sql/Time;Ljava/util/Calendar;)V");
			setTime_mid49 = clazz.GetMethod("setTime", "(Ljava/lang/String;Ljava/sql/Time;)V");
			// getTimestamp_mid50 to mid53 mix name and index forms again. Here mid52 and mid53 are
			// the index ones.
			getTimestamp_mid50 = clazz.GetMethod("getTimestamp", "(Ljava/lang/String;)Ljava/sql/Timestamp;");
			getTimestamp_mid51 = clazz.GetMethod("getTimestamp", "(Ljava/lang/String;Ljava/util/Calendar;)Ljava/sql/Timestamp;");
			getTimestamp_mid52 = clazz.GetMethod("getTimestamp", "(ILjava/util/Calendar;)Ljava/sql/Timestamp;");
			getTimestamp_mid53 = clazz.GetMethod("getTimestamp", "(I)Ljava/sql/Timestamp;");
			// Each name form of setObject adds one int to the last: none, then a target SQL type,
			// then a type plus scale or length.
			setObject_mid54 = clazz.GetMethod("setObject", "(Ljava/lang/String;Ljava/lang/Object;)V");
			setObject_mid55 = clazz.GetMethod("setObject", "(Ljava/lang/String;Ljava/lang/Object;I)V");
			setObject_mid56 = clazz.GetMethod("setObject", "(Ljava/lang/String;Ljava/lang/Object;II)V");
			getCharacterStream_mid57 = clazz.GetMethod("getCharacterStream", "(I)Ljava/io/Reader;");
			getCharacterStream_mid58 = clazz.GetMethod("getCharacterStream", "(Ljava/lang/String;)Ljava/io/Reader;");
			setCharacterStream_mid59 = clazz.GetMethod("setCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;)V");
			// The long (J) and int (I) length overloads of the stream setters are separate Java
			// methods. The C# overload picked by the caller's argument type decides which one is
			// called.
			setCharacterStream_mid60 = clazz.GetMethod("setCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;J)V");
			setCharacterStream_mid61 = clazz.GetMethod("setCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;I)V");
			// [B as a parameter type means the Java side expects a byte array. setBytes passes the
			// managed byte[] straight to CallVoid for the bridge to handle.
			setBytes_mid62 = clazz.GetMethod("setBytes", "(Ljava/lang/String;[B)V");
			setDate_mid63 = clazz.GetMethod("setDate", "(Ljava/lang/String;Ljava/sql/Date;)V");
			setDate_mid64 = clazz.GetMethod("setDate", "(Ljava/lang/String;Ljava/sql/Date;Ljava/util/Calendar;)V");
			getBigDecimal_mid65 = clazz.GetMethod("getBigDecimal", "(Ljava/lang/String;)Ljava/math/BigDecimal;");
			// (II) here means parameter index and scale, not two indexes. No name-plus-scale form
			// of getBigDecimal is looked up.
			getBigDecimal_mid66 = clazz.GetMethod("getBigDecimal", "(II)Ljava/math/BigDecimal;");
			getBigDecimal_mid67 = clazz.GetMethod("getBigDecimal", "(I)Ljava/math/BigDecimal;");
			getBlob_mid68 = clazz.GetMethod("getBlob", "(Ljava/lang/String;)Ljava/sql/Blob;");
			getBlob_mid69 = clazz.GetMethod("getBlob", "(I)Ljava/sql/Blob;");
			getClob_mid70 = clazz.GetMethod("getClob", "(Ljava/lang/String;)Ljava/sql/Clob;");
			getClob_mid71 = clazz.GetMethod("getClob", "(I)Ljava/sql/Clob;");
			getNCharacterStream_mid72 = clazz.GetMethod("getNCharacterStream", "(I)Ljava/io/Reader;");
			getNCharacterStream_mid73 = clazz.GetMethod("getNCharacterStream", "(Ljava/lang/String;)Ljava/io/Reader;");
			getNClob_mid74 = clazz.GetMethod("getNClob", "(I)Ljava/sql/NClob;");
			getNClob_mid75 = clazz.GetMethod("getNClob", "(Ljava/lang/String;)Ljava/sql/NClob;");
			getNString_mid76 = clazz.GetMethod("getNString", "(Ljava/lang/String;)Ljava/lang/String;");
			getNString_mid77 = clazz.GetMethod("getNString", "(I)Ljava/lang/String;");
			getRowId_mid78 = clazz.GetMethod("getRowId", "(Ljava/lang/String;)Ljava/sql/RowId;");
			getRowId_mid79 = clazz.GetMethod("getRowId", "(I)Ljava/sql/RowId;");
			getSQLXML_mid80 = clazz.GetMethod("getSQLXML", "(I)Ljava/sql/SQLXML;");
			getSQLXML_mid81 = clazz.GetMethod("getSQLXML", "(Ljava/lang/String;)Ljava/sql/SQLXML;");
			// setAsciiStream, setBinaryStream, setClob, setNCharacterStream and setNClob each have
			// a no-length form and a long length form. Only setAsciiStream and setBinaryStream
			// also have an int length form.
			setAsciiStream_mid82 = clazz.GetMethod("setAsciiStream", "(Ljava/lang/String;Ljava/io/InputStream;)V");
			setAsciiStream_mid83 = clazz.GetMethod("setAsciiStream", "(Ljava/lang/String;Ljava/io/InputStream;J)V");
			setAsciiStream_mid84 = clazz.GetMethod("setAsciiStream", "(Ljava/lang/String;Ljava/io/InputStream;I)V");
			setBigDecimal_mid85 = clazz.GetMethod("setBigDecimal", "(Ljava/lang/String;Ljava/math/BigDecimal;)V");
			setBinaryStream_mid86 = clazz.GetMethod("setBinaryStream", "(Ljava/lang/String;Ljava/io/InputStream;J)V");
			setBinaryStream_mid87 = clazz.GetMethod("setBinaryStream", "(Ljava/lang/String;Ljava/io/InputStream;)V");
			setBinaryStream_mid88 = clazz.GetMethod("setBinaryStream", "(Ljava/lang/String;Ljava/io/InputStream;I)V");
			// setBlob and setClob each bind one form that takes an existing LOB wrapper and two
			// that read from a stream, with and without a long length.
			setBlob_mid89 = clazz.GetMethod("setBlob", "(Ljava/lang/String;Ljava/sql/Blob;)V");
			setBlob_mid90 = clazz.GetMethod("setBlob", "(Ljava/lang/String;Ljava/io/InputStream;)V");
			setBlob_mid91 = clazz.GetMethod("setBlob", "(Ljava/lang/String;Ljava/io/InputStream;J)V");
			setClob_mid92 = clazz.GetMethod("setClob", "(Ljava/lang/String;Ljava/sql/Clob;)V");
			setClob_mid93 = clazz.GetMethod("setClob", "(Ljava/lang/String;Ljava/io/Reader;)V");
			setClob_mid94 = clazz.GetMethod("setClob", "(Ljava/lang/String;Ljava/io/Reader;J)V");
			setNCharacterStream_mid95 = clazz.GetMethod("setNCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;J)V");
			setNCharacterStream_mid96 = clazz.GetMethod("setNCharacterStream", "(Ljava/lang/String;Ljava/io/Reader;)V");
			setNClob_mid97 = clazz.GetMethod("setNClob", "(Ljava/lang/String;Ljava/io/Reader;)V");
			setNClob_mid98 = clazz.GetMethod("setNClob", "(Ljava/lang/String;Ljava/io/Reader;J)V");
			setNClob_mid99 = clazz.GetMethod("setNClob", "(Ljava/lang/String;Ljava/sql/NClob;)V");
			setNString_mid100 = clazz.GetMethod("setNString", "(Ljava/lang/String;Ljava/lang/String;)V");
			setNull_mid101 = clazz.GetMethod("setNull", "(Ljava/lang/String;I)V");
			setNull_mid102 = clazz.GetMethod("setNull", "(Ljava/lang/String;ILjava/lang/String;)V");
			setRowId_mid103 = clazz.GetMethod("setRowId", "(Ljava/lang/String;Ljava/sql/RowId;)V");
			setSQLXML_mid104 = clazz.GetMethod("setSQLXML", "(Ljava/lang/String;Ljava/sql/SQLXML;)V");
			setString_mid105 = clazz.GetMethod("setString", "(Ljava/lang/String;Ljava/lang/String;)V");
			// wasNull takes no arguments. It reports on the most recent getter call made on this
			// statement, so it only has meaning when called right after that getter.
			wasNull_mid106 = clazz.GetMethod("wasNull", "()Z");
			registerOutParameter_mid107 = clazz.GetMethod("registerOutParameter", "(Ljava/lang/String;ILjava/lang/String;)V");
			// The (III)V form ends with a scale, while the (IILjava/lang/String;)V form ends with
			// a type name. Both share the name registerOutParameter, so only the signature tells
			// them apart.
			registerOutParameter_mid108 = clazz.GetMethod("registerOutParameter", "(III)V");
			registerOutParameter_mid109 = clazz.GetMethod("registerOutParameter", "(II)V");
			registerOutParameter_mid110 = clazz.GetMethod("registerOutParameter", "(Ljava/lang/String;II)V");
			registerOutParameter_mid111 = clazz.GetMethod("registerOutParameter", "(Ljava/lang/String;I)V");
			registerOutParameter_mid112 = clazz.GetMethod("registerOutParameter", "(IILjava/lang/String;)V");
			setBoolean_mid113 = clazz.GetMethod("setBoolean", "(IZ)V");
			setByte_mid114 = clazz.GetMethod("setByte", "(IB)V");
			setDouble_mid115 = clazz.GetMethod("setDouble", "(ID)V");
			setFloat_mid116 = clazz.GetMethod("setFloat", "(IF)V");
			setInt_mid117 = clazz.GetMethod("setInt", "(II)V");
			setLong_mid118 = clazz.GetMethod("setLong", "(IJ)V");
			setShort_mid119 = clazz.GetMethod("setShort", "(IS)V");
			setTimestamp_mid120 = clazz.GetMethod("setTimestamp", "(ILjava/sql/Timestamp;Ljava/util/Calendar;)V");
			setTimestamp_mid121 = clazz.GetMethod("setTimestamp", "(ILjava/sql/Timestamp;)V");
			setURL_mid122 = clazz.GetMethod("setURL", "(ILjava/net/URL;)V");
			setTime_mid123 = clazz.GetMethod("setTime", "(ILjava/sql/Time;)V");
			setTime_mid124 = clazz.GetMethod("setTime", "(ILjava/sql/Time;Ljava/util/Calendar;)V");
			// The three execute forms with no arguments, or with a String, use different IDs. The
			// no-argument one runs the prepared call, the String ones run ad-hoc SQL through the
			// Statement interface.
			execute_mid125 = clazz.GetMethod("execute", "()Z");
			setArray_mid126 = clazz.GetMethod("setArray", "(ILjava/sql/Array;)V");
			setObject_mid127 = clazz.GetMethod("setObject", "(ILjava/lang/Object;)V");
			setObject_mid128 = clazz.GetMethod("setObject", "(ILjava/lang/Object;I)V");
			setObject_mid129 = clazz.GetMethod("setObject", "(ILjava/lang/Object;II)V");
			setCharacterStream_mid130 = clazz.GetMethod("setCharacterStream", "(ILjava/io/Reader;J)V");
			setCharacterStream_mid131 = clazz.GetMethod("setCharacterStream", "(ILjava/io/Reader;)V");
			setCharacterStream_mid132 = clazz.GetMethod("setCharacterStream", "(ILjava/io/Reader;I)V");
			setBytes_mid133 = clazz.GetMethod("setBytes", "(I[B)V");
			setDate_mid134 = clazz.GetMethod("setDate", "(ILjava/sql/Date;)V");
			setDate_mid135 = clazz.GetMethod("setDate", "(ILjava/sql/Date;Ljava/util/Calendar;)V");
			setRef_mid136 = clazz.GetMethod("setRef", "(ILjava/sql/Ref;)V");
			// clearParameters and the other IDs with a () parameter list are called with only the
			// receiver, so their C# wrappers pass no extra arguments to the Call method.
			clearParameters_mid137 = clazz.GetMethod("clearParameters", "()V");
			getMetaData_mid138 = clazz.GetMethod("getMetaData", "()Ljava/sql/ResultSetMetaData;");
			setAsciiStream_mid139 = clazz.GetMethod("setAsciiStream", "(ILjava/io/InputStream;I)V");
			setAsciiStream_mid140 = clazz.GetMethod("setAsciiStream", "(ILjava/io/InputStream;)V");
			setAsciiStream_mid141 = clazz.GetMethod("setAsciiStream", "(ILjava/io/InputStream;J)V");
			setBigDecimal_mid142 = clazz.GetMethod("setBigDecimal", "(ILjava/math/BigDecimal;)V");
			setBinaryStream_mid143 = clazz.GetMethod("setBinaryStream", "(ILjava/io/InputStream;I)V");
			setBinaryStream_mid144 = clazz.GetMethod("setBinaryStream", "(ILjava/io/InputStream;)V");
			setBinaryStream_mid145 = clazz.GetMethod("setBinaryStream", "(ILjava/io/InputStream;J)V");
			setBlob_mid146 = clazz.GetMethod("setBlob", "(ILjava/io/InputStream;)V");
			setBlob_mid147 = clazz.GetMethod("setBlob", "(ILjava/io/InputStream;J)V");
			setBlob_mid148 = clazz.GetMethod("setBlob", "(ILjava/sql/Blob;)V");
			setClob_mid149 = clazz.GetMethod("setClob", "(ILjava/io/Reader;J)V");
			setClob_mid150 = clazz.GetMethod("setClob", "(ILjava/sql/Clob;)V");
			setClob_mid151 = clazz.GetMethod("setClob", "(ILjava/io/Reader;)V");
			setNCharacterStream_mid152 = clazz.GetMethod("setNCharacterStream", "(ILjava/io/Reader;)V");
			setNCharacterStream_mid153 = clazz.GetMethod("setNCharacterStream", "(ILjava/io/Reader;J)V");
			setNClob_mid154 = clazz.GetMethod("setNClob", "(ILjava/io/Reader;J)V");
			setNClob_mid155 = clazz.GetMethod("setNClob", "(ILjava/io/Reader;)V");
			setNClob_mid156 = clazz.GetMethod("setNClob", "(ILjava/sql/NClob;)V");
			setNString_mid157 = clazz.GetMethod("setNString", "(ILjava/lang/String;)V");
			setNull_mid158 = clazz.GetMethod("setNull", "(II)V");
			setNull_mid159 = clazz.GetMethod("setNull", "(IILjava/lang/String;)V");
			setRowId_mid160 = clazz.GetMethod("setRowId", "(ILjava/sql/RowId;)V");
			setSQLXML_mid161 = clazz.GetMethod("setSQLXML", "(ILjava/sql/SQLXML;)V");
			setString_mid162 = clazz.GetMethod("setString", "(ILjava/lang/String;)V");
			// setUnicodeStream is bound only in its index form with an int length. No name form is
			// looked up.
			setUnicodeStream_mid163 = clazz.GetMethod("setUnicodeStream", "(ILjava/io/InputStream;I)V");
			executeQuery_mid164 = clazz.GetMethod("executeQuery", "()Ljava/sql/ResultSet;");
			executeUpdate_mid165 = clazz.GetMethod("executeUpdate", "()I");
			addBatch_mid166 = clazz.GetMethod("addBatch", "()V");
			getParameterMetaData_mid167 = clazz.GetMethod("getParameterMetaData", "()Ljava/sql/ParameterMetaData;");
			// close, getConnection and the members that follow belong to the Statement level.
			// Their IDs come from the same CallableStatement class object as all the others.
			close_mid168 = clazz.GetMethod("close", "()V");
			getConnection_mid169 = clazz.GetMethod("getConnection", "()Ljava/sql/Connection;");
			execute_mid170 = clazz.GetMethod("execute", "(Ljava/lang/String;)Z");
			execute_mid171 = clazz.GetMethod("execute", "(Ljava/lang/String;[Ljava/lang/String;)Z");
			execute_mid172 = clazz.GetMethod("execute", "(Ljava/lang/String;I)Z");
			execute_mid173 = clazz.GetMethod("execute", "(Ljava/lang/String;[I)Z");
			isClosed_mid174 = clazz.GetMethod("isClosed", "()Z");
			cancel_mid175 = clazz.GetMethod("cancel", "()V");
			getWarnings_mid176 = clazz.GetMethod("getWarnings", "()Ljava/sql/SQLWarning;");
			clearWarnings_mid177 = clazz.GetMethod("clearWarnings", "()V");
			getFetchSize_mid178 = clazz.GetMethod("getFetchSize", "()I");
			getMaxRows_mid179 = clazz.GetMethod("getMaxRows", "()I");
			setEscapeProcessing_mid180 = clazz.GetMethod("setEscapeProcessing", "(Z)V");
			setMaxFieldSize_mid181 = clazz.GetMethod("setMaxFieldSize", "(I)V");
			setMaxRows_mid182 = clazz.GetMethod("setMaxRows", "(I)V");
			setQueryTimeout_mid183 = clazz.GetMethod("setQueryTimeout", "(I)V");
			getMaxFieldSize_mid184 = clazz.GetMethod("getMaxFieldSize", "()I");
			getQueryTimeout_mid185 = clazz.GetMethod("getQueryTimeout", "()I");
			getFetchDirection_mid186 = clazz.GetMethod("getFetchDirection", "()I");
			setFetchDirection_mid187 = clazz.GetMethod("setFetchDirection", "(I)V");
			setFetchSize_mid188 = clazz.GetMethod("setFetchSize", "(I)V");
			executeQuery_mid189 = clazz.GetMethod("executeQuery", "(Ljava/lang/String;)Ljava/sql/ResultSet;");
			executeUpdate_mid190 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;I)I");
			executeUpdate_mid191 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;[I)I");
			executeUpdate_mid192 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;)I");
			executeUpdate_mid193 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;[Ljava/lang/String;)I");
			getResultSet_mid194 = clazz.GetMethod("getResultSet", "()Ljava/sql/ResultSet;");
			addBatch_mid195 = clazz.GetMethod("addBatch", "(Ljava/lang/String;)V");
			clearBatch_mid196 = clazz.GetMethod("clearBatch", "()V");
			closeOnCompletion_mid197 = clazz.GetMethod("closeOnCompletion", "()V");
			executeBatch_mid198 = clazz.GetMethod("executeBatch", "()[I");
			getGeneratedKeys_mid199 = clazz.GetMethod("getGeneratedKeys", "()Ljava/sql/ResultSet;");
			// getMoreResults has a flag form (I)Z and a plain form ()Z, and each needs its own ID.
			getMoreResults_mid200 = clazz.GetMethod("getMoreResults", "(I)Z");
			getMoreResults_mid201 = clazz.GetMethod("getMoreResults", "()Z");
			getResultSetConcurrency_mid202 = clazz.GetMethod("getResultSetConcurrency", "()I");
			getResultSetHoldability_mid203 = clazz.GetMethod("getResultSetHoldability", "()I");
			getResultSetType_mid204 = clazz.GetMethod("getResultSetType", "()I");
			getUpdateCount_mid205 = clazz.GetMethod("getUpdateCount", "()I");
			isCloseOnCompletion_mid206 = clazz.GetMethod("isCloseOnCompletion", "()Z");
			isPoolable_mid207 = clazz.GetMethod("isPoolable", "()Z");
			setCursorName_mid208 = clazz.GetMethod("setCursorName", "(Ljava/lang/String;)V");
			setPoolable_mid209 = clazz.GetMethod("setPoolable", "(Z)V");
			// The Class argument of both Wrapper IDs names the interface the caller is asking
			// about.
			unwrap_mid210 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
			isWrapperFor_mid211 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
		}
		/// <summary>
		/// Adopts an existing JObject handle and creates no Java object. The caller must pass a
		/// reference whose Java object really implements CallableStatement, because calls through
		/// the cached method IDs assume that type.
		/// </summary>
		public CallableStatementJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}
		
		/// <summary>
		/// Exposes the resolved java/sql/CallableStatement class, for example for instance checks
		/// or for passing to unwrap and isWrapperFor.
		/// </summary>
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				// Returns the same static reference on each call. Reading it triggers the static
				// constructor first, so every method ID is assigned by the time the caller has the
				// class.
				return clazz;
			}
		}
		
		/// <summary>
		/// The Map argument is passed as it is to the Java call. When the Java side returns null,
		/// the result is still wrapped in a new java.lang.Object and is never a C# null reference.
		/// </summary>
		public java.lang.Object getObject(java.lang.String arg0, java.util.Map arg1)
		{
			// CallObject returns a raw object handle. Wrapping it in java.lang.Object gives the
			// caller a value with no CallableStatement-specific members.
			java.lang.Object __ret = new java.lang.Object(getObject_mid0.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		/// <summary>
		/// Looks up an out parameter by name. The name is a java.lang.String wrapper, so the caller
		/// has to hold one rather than a System.String.
		/// </summary>
		public java.lang.Object getObject(java.lang.String arg0)
		{
			java.lang.Object __ret = new java.lang.Object(getObject_mid1.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		/// <summary>
		/// Parameter indexes follow JDBC numbering and are forwarded without checking, so a value
		/// out of range surfaces as whatever error the Java call raises.
		/// </summary>
		public java.lang.Object getObject(int arg0)
		{
			java.lang.Object __ret = new java.lang.Object(getObject_mid2.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		/// <summary>
		/// Same index-based read as getObject(int), but through getObject_mid3, which also passes
		/// the type map to the driver.
		/// </summary>
		public java.lang.Object getObject(int arg0, java.util.Map arg1)
		{
			java.lang.Object __ret = new java.lang.Object(getObject_mid3.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		/// <summary>
		/// The Class argument picks the Java type to convert to, but the C# return type stays
		/// java.lang.Object, so the caller must wrap or cast the result itself.
		/// </summary>
		public java.lang.Object getObject(int arg0, java.lang.Class arg1)
		{
			java.lang.Object __ret = new java.lang.Object(getObject_mid4.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		/// <summary>
		/// Name-based counterpart of getObject(int, Class), bound to getObject_mid5. Its result is
		/// wrapped the same way.
		/// </summary>
		public java.lang.Object getObject(java.lang.String arg0, java.lang.Class arg1)
		{
			java.lang.Object __ret = new java.lang.Object(getObject_mid5.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		/// <summary>
		/// Primitive getters return the Java primitive directly. A SQL NULL comes back as false or
		/// 0, so call wasNull afterwards to tell the two apart.
		/// </summary>
		public bool getBoolean(java.lang.String arg0)
		{
			bool __ret = getBoolean_mid6.CallBoolean((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public bool getBoolean(int arg0)
		{
			// Index form of getBoolean, bound to getBoolean_mid7 with signature (I)Z.
			bool __ret = getBoolean_mid7.CallBoolean((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// Java byte is signed, so this returns sbyte. A stored value of 200 arrives as -56.
		/// </summary>
		public sbyte getByte(java.lang.String arg0)
		{
			sbyte __ret = getByte_mid8.CallByte((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// Index form bound to getByte_mid9. CallByte gives the same signed value as the name form.
		/// </summary>
		public sbyte getByte(int arg0)
		{
			sbyte __ret = getByte_mid9.CallByte((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// getShort's index form is mid10 and its name form is mid11, the reverse of getBoolean's
		/// order, so match IDs by signature when editing these wrappers.
		/// </summary>
		public short getShort(int arg0)
		{
			short __ret = getShort_mid10.CallShort((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public short getShort(java.lang.String arg0)
		{
			short __ret = getShort_mid11.CallShort((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public int getInt(java.lang.String arg0)
		{
			int __ret = getInt_mid12.CallInt((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public int getInt(int arg0)
		{
			int __ret = getInt_mid13.CallInt((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// A J return maps onto C# long with no narrowing, so the full 64-bit range of the Java
		/// value is kept.
		/// </summary>
		public long getLong(int arg0)
		{
			long __ret = getLong_mid14.CallLong((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public long getLong(java.lang.String arg0)
		{
			long __ret = getLong_mid15.CallLong((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// An F return maps to C# float. Both are 32-bit IEEE values, so this code does not change
		/// the value.
		/// </summary>
		public float getFloat(int arg0)
		{
			float __ret = getFloat_mid16.CallFloat((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public float getFloat(java.lang.String arg0)
		{
			float __ret = getFloat_mid17.CallFloat((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// A D return maps to C# double, which is 64-bit in both languages.
		/// </summary>
		public double getDouble(java.lang.String arg0)
		{
			double __ret = getDouble_mid18.CallDouble((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public double getDouble(int arg0)
		{
			double __ret = getDouble_mid19.CallDouble((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// Converts the Java byte[] into a managed array through JByteArray.Elements. The whole
		/// array is copied into .NET memory on every call.
		/// </summary>
		public byte[] getBytes(java.lang.String arg0)
		{
			// If the Java method returns null, that null handle is what gets wrapped here, so the
			// conversion that follows depends on how JByteArray treats it.
			Caffeine.Jni.JByteArray __ret = new Caffeine.Jni.JByteArray(getBytes_mid20.CallObject((Caffeine.Jni.JObject)this, arg0));
			// The cast to JArray exposes Elements, and the cast to byte[] then requires that
			// Elements really holds a byte array. Any other element type would throw
			// InvalidCastException at this cast.
			return (byte[]) ((Caffeine.Jni.JArray) __ret).Elements;
		}
		
		public byte[] getBytes(int arg0)
		{
			Caffeine.Jni.JByteArray __ret = new Caffeine.Jni.JByteArray(getBytes_mid21.CallObject((Caffeine.Jni.JObject)this, arg0));
			return (byte[]) ((Caffeine.Jni.JArray) __ret).Elements;
		}
		
		/// <summary>
		/// The Array type here is java.sql.Array from this namespace, not System.Array.
		/// </summary>
		public Array getArray(java.lang.String arg0)
		{
			// The return value is wrapped in ArrayJNIImpl, which implements the interface for any
			// object handle. The returned wrapper is never C# null, even when the Java side
			// returned null.
			Array __ret = new ArrayJNIImpl(getArray_mid22.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		/// <summary>
		/// Index form of getArray through getArray_mid23. It is wrapped in a new ArrayJNIImpl in
		/// the same way as the name form.
		/// </summary>
		public Array getArray(int arg0)
		{
			Array __ret = new ArrayJNIImpl(getArray_mid23.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.net.URL getURL(int arg0)
		{
			// java.net.URL is the wrapper type from this program's java.net namespace, not
			// System.Uri. It is built directly around the returned handle.
			java.net.URL __ret = new java.net.URL(getURL_mid24.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.net.URL getURL(java.lang.String arg0)
		{
			java.net.URL __ret = new java.net.URL(getURL_mid25.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public void setBoolean(java.lang.String arg0, bool arg1)
		{
			// The name is forwarded without any lookup or check on the .NET side, so an unknown
			// name produces whatever the driver's setBoolean does with it.
			setBoolean_mid26.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// The setter takes an unsigned byte, while getByte returns sbyte. Values from 128 to 255
		/// are passed to a signed Java byte parameter, so any round trip through them depends on
		/// how the bridge converts the type.
		/// </summary>
		public void setByte(java.lang.String arg0, byte arg1)
		{
			setByte_mid27.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setDouble(java.lang.String arg0, double arg1)
		{
			setDouble_mid28.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setFloat(java.lang.String arg0, float arg1)
		{
			setFloat_mid29.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setInt(java.lang.String arg0, int arg1)
		{
			// Name-based int setter bound to (Ljava/lang/String;I)V. setInt(int, int) uses
			// setInt_mid117 instead, and C# picks between them by the type of the first argument.
			setInt_mid30.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setLong(java.lang.String arg0, long arg1)
		{
			setLong_mid31.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setShort(java.lang.String arg0, short arg1)
		{
			setShort_mid32.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// The Calendar supplies the time zone the driver uses to build the value. Without it the
		/// driver's default zone applies.
		/// </summary>
		public void setTimestamp(java.lang.String arg0, Timestamp arg1, java.util.Calendar arg2)
		{
			setTimestamp_mid33.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setTimestamp(java.lang.String arg0, Timestamp arg1)
		{
			setTimestamp_mid34.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// The Java string reference is wrapped in java.lang.String and not turned into
		/// System.String. A SQL NULL still gives a non-null wrapper object.
		/// </summary>
		public java.lang.String getString(java.lang.String arg0)
		{
			java.lang.String __ret = new java.lang.String(getString_mid35.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.lang.String getString(int arg0)
		{
			java.lang.String __ret = new java.lang.String(getString_mid36.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Ref getRef(int arg0)
		{
			// RefJNIImpl wraps the returned handle as the Ref interface, and a new wrapper is made
			// on every call.
			Ref __ret = new RefJNIImpl(getRef_mid37.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Ref getRef(java.lang.String arg0)
		{
			Ref __ret = new RefJNIImpl(getRef_mid38.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public void setURL(java.lang.String arg0, java.net.URL arg1)
		{
			// Name form of setURL. The index form is setURL(int, URL) through setURL_mid122.
			setURL_mid39.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// Date here is the java.sql.Date wrapper, not System.DateTime. The overloads that take a
		/// Calendar hand that Calendar to the driver.
		/// </summary>
		public Date getDate(int arg0, java.util.Calendar arg1)
		{
			Date __ret = new Date(getDate_mid40.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public Date getDate(java.lang.String arg0)
		{
			// Date is created with new directly, so it is a concrete wrapper class. Ref and Blob,
			// by contrast, are built through RefJNIImpl and BlobJNIImpl.
			Date __ret = new Date(getDate_mid41.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Date getDate(int arg0)
		{
			Date __ret = new Date(getDate_mid42.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Date getDate(java.lang.String arg0, java.util.Calendar arg1)
		{
			Date __ret = new Date(getDate_mid43.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public Time getTime(int arg0, java.util.Calendar arg1)
		{
			// Time follows the same pattern as Date: a concrete wrapper built around the handle,
			// with any Calendar passed on to the driver.
			Time __ret = new Time(getTime_mid44.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public Time getTime(int arg0)
		{
			Time __ret = new Time(getTime_mid45.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Time getTime(java.lang.String arg0)
		{
			Time __ret = new Time(getTime_mid46.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Time getTime(java.lang.String arg0, java.util.Calendar arg1)
		{
			Time __ret = new Time(getTime_mid47.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public void setTime(java.lang.String arg0, Time arg1, java.util.Calendar arg2)
		{
			// Name form with a Calendar, bound to setTime_mid48. The two-argument form below goes
			// through setTime_mid49 instead.
			setTime_mid48.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setTime(java.lang.String arg0, Time arg1)
		{
			setTime_mid49.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public Timestamp getTimestamp(java.lang.String arg0)
		{
			// Timestamp is also a concrete wrapper, built with new around the returned handle on
			// each call.
			Timestamp __ret = new Timestamp(getTimestamp_mid50.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Timestamp getTimestamp(java.lang.String arg0, java.util.Calendar arg1)
		{
			Timestamp __ret = new Timestamp(getTimestamp_mid51.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public Timestamp getTimestamp(int arg0, java.util.Calendar arg1)
		{
			Timestamp __ret = new Timestamp(getTimestamp_mid52.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public Timestamp getTimestamp(int arg0)
		{
			Timestamp __ret = new Timestamp(getTimestamp_mid53.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public void setObject(java.lang.String arg0, java.lang.Object arg1)
		{
			// With no type code, the driver works out the SQL type from the Java class of the
			// value it receives.
			setObject_mid54.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// The int argument is a JDBC SQL type code and is passed along unchanged. In the
		/// four-argument form the last int is the scale or length.
		/// </summary>
		public void setObject(java.lang.String arg0, java.lang.Object arg1, int arg2)
		{
			setObject_mid55.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setObject(java.lang.String arg0, java.lang.Object arg1, int arg2, int arg3)
		{
			setObject_mid56.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2, arg3);
		}
		
		/// <summary>
		/// The returned Reader is a wrapper over the driver's stream and reads through JNI calls.
		/// It stays valid only as long as the Java side keeps the stream open.
		/// </summary>
		public java.io.Reader getCharacterStream(int arg0)
		{
			java.io.Reader __ret = new java.io.ReaderJNIImpl(getCharacterStream_mid57.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.io.Reader getCharacterStream(java.lang.String arg0)
		{
			java.io.Reader __ret = new java.io.ReaderJNIImpl(getCharacterStream_mid58.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public void setCharacterStream(java.lang.String arg0, java.io.Reader arg1)
		{
			setCharacterStream_mid59.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setCharacterStream(java.lang.String arg0, java.io.Reader arg1, long arg2)
		{
			// A long length selects the (…J)V signature and the int overload selects (…I)V. A
			// literal such as 100 picks the int form, while 100L picks the long form.
			setCharacterStream_mid60.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setCharacterStream(java.lang.String arg0, java.io.Reader arg1, int arg2)
		{
			setCharacterStream_mid61.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBytes(java.lang.String arg0, byte[] arg1)
		{
			// The managed byte[] is handed straight to CallVoid and no wrapper is built here,
			// unlike getBytes, which copies in the other direction.
			setBytes_mid62.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setDate(java.lang.String arg0, Date arg1)
		{
			setDate_mid63.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setDate(java.lang.String arg0, Date arg1, java.util.Calendar arg2)
		{
			setDate_mid64.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public java.math.BigDecimal getBigDecimal(java.lang.String arg0)
		{
			// BigDecimal comes back as the program's java.math.BigDecimal wrapper, not
			// System.Decimal, and this code does no numeric conversion.
			java.math.BigDecimal __ret = new java.math.BigDecimal(getBigDecimal_mid65.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		/// <summary>
		/// The second int is a scale. This overload is deprecated in JDBC but is still bound, so
		/// existing callers keep working.
		/// </summary>
		public java.math.BigDecimal getBigDecimal(int arg0, int arg1)
		{
			java.math.BigDecimal __ret = new java.math.BigDecimal(getBigDecimal_mid66.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
			return __ret;
		}
		
		public java.math.BigDecimal getBigDecimal(int arg0)
		{
			// Index form without a scale, bound to getBigDecimal_mid67. The form that takes a
			// scale is getBigDecimal(int, int).
			java.math.BigDecimal __ret = new java.math.BigDecimal(getBigDecimal_mid67.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Blob getBlob(java.lang.String arg0)
		{
			// Blob comes back through BlobJNIImpl, with a new wrapper on each call even for the
			// same parameter.
			Blob __ret = new BlobJNIImpl(getBlob_mid68.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Blob getBlob(int arg0)
		{
			Blob __ret = new BlobJNIImpl(getBlob_mid69.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Clob getClob(java.lang.String arg0)
		{
			// Clob follows the same pattern with ClobJNIImpl around the returned handle.
			Clob __ret = new ClobJNIImpl(getClob_mid70.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public Clob getClob(int arg0)
		{
			Clob __ret = new ClobJNIImpl(getClob_mid71.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.io.Reader getNCharacterStream(int arg0)
		{
			// getNCharacterStream returns the same ReaderJNIImpl wrapper type as
			// getCharacterStream. Only the Java method that produces the Reader differs.
			java.io.Reader __ret = new java.io.ReaderJNIImpl(getNCharacterStream_mid72.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.io.Reader getNCharacterStream(java.lang.String arg0)
		{
			java.io.Reader __ret = new java.io.ReaderJNIImpl(getNCharacterStream_mid73.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public NClob getNClob(int arg0)
		{
			// NClobJNIImpl wraps the returned handle as the NClob interface, one new wrapper per
			// call.
			NClob __ret = new NClobJNIImpl(getNClob_mid74.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public NClob getNClob(java.lang.String arg0)
		{
			NClob __ret = new NClobJNIImpl(getNClob_mid75.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.lang.String getNString(java.lang.String arg0)
		{
			// getNString wraps its result in java.lang.String exactly as getString does.
			java.lang.String __ret = new java.lang.String(getNString_mid76.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public java.lang.String getNString(int arg0)
		{
			java.lang.String __ret = new java.lang.String(getNString_mid77.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public RowId getRowId(java.lang.String arg0)
		{
			// RowIdJNIImpl wraps the driver's row identifier handle as the RowId interface.
			RowId __ret = new RowIdJNIImpl(getRowId_mid78.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public RowId getRowId(int arg0)
		{
			RowId __ret = new RowIdJNIImpl(getRowId_mid79.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public SQLXML getSQLXML(int arg0)
		{
			// SQLXMLJNIImpl wraps the returned handle. The index form is mid80 and the name form
			// is mid81.
			SQLXML __ret = new SQLXMLJNIImpl(getSQLXML_mid80.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public SQLXML getSQLXML(java.lang.String arg0)
		{
			SQLXML __ret = new SQLXMLJNIImpl(getSQLXML_mid81.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		/// <summary>
		/// The stream overloads without a length leave it to the driver to read until end of
		/// stream. Some drivers support only the forms that take a length.
		/// </summary>
		public void setAsciiStream(java.lang.String arg0, java.io.InputStream arg1)
		{
			setAsciiStream_mid82.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setAsciiStream(java.lang.String arg0, java.io.InputStream arg1, long arg2)
		{
			setAsciiStream_mid83.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setAsciiStream(java.lang.String arg0, java.io.InputStream arg1, int arg2)
		{
			// Int length form through setAsciiStream_mid84. Passing a long value instead switches
			// the call to the J signature of mid83.
			setAsciiStream_mid84.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBigDecimal(java.lang.String arg0, java.math.BigDecimal arg1)
		{
			// setBigDecimal passes the java.math.BigDecimal wrapper, not a System.Decimal, so the
			// caller has to build the Java value first.
			setBigDecimal_mid85.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBinaryStream(java.lang.String arg0, java.io.InputStream arg1, long arg2)
		{
			setBinaryStream_mid86.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBinaryStream(java.lang.String arg0, java.io.InputStream arg1)
		{
			// No-length form of setBinaryStream, bound to setBinaryStream_mid87. The counter order
			// for this name is long, then none, then int.
			setBinaryStream_mid87.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBinaryStream(java.lang.String arg0, java.io.InputStream arg1, int arg2)
		{
			setBinaryStream_mid88.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBlob(java.lang.String arg0, Blob arg1)
		{
			// Takes an existing Blob wrapper. The setBlob overloads with an InputStream read the
			// bytes from that stream instead.
			setBlob_mid89.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBlob(java.lang.String arg0, java.io.InputStream arg1)
		{
			setBlob_mid90.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBlob(java.lang.String arg0, java.io.InputStream arg1, long arg2)
		{
			setBlob_mid91.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setClob(java.lang.String arg0, Clob arg1)
		{
			// Takes an existing Clob wrapper. The Reader overloads supply the characters from a
			// stream instead.
			setClob_mid92.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setClob(java.lang.String arg0, java.io.Reader arg1)
		{
			setClob_mid93.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setClob(java.lang.String arg0, java.io.Reader arg1, long arg2)
		{
			setClob_mid94.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setNCharacterStream(java.lang.String arg0, java.io.Reader arg1, long arg2)
		{
			// setNCharacterStream has only long-length and no-length forms. An int length argument
			// widens to long in C#, so it still reaches setNCharacterStream_mid95.
			setNCharacterStream_mid95.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setNCharacterStream(java.lang.String arg0, java.io.Reader arg1)
		{
			setNCharacterStream_mid96.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNClob(java.lang.String arg0, java.io.Reader arg1)
		{
			// setNClob offers a Reader, a Reader with a long length and an NClob wrapper, and C#
			// picks among them by the type of the second argument.
			setNClob_mid97.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNClob(java.lang.String arg0, java.io.Reader arg1, long arg2)
		{
			setNClob_mid98.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setNClob(java.lang.String arg0, NClob arg1)
		{
			setNClob_mid99.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNString(java.lang.String arg0, java.lang.String arg1)
		{
			// setNString sends a java.lang.String for a national-character parameter, bound to
			// setNString_mid100.
			setNString_mid100.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// The int is a java.sql.Types code. The three-argument form adds a type name for
		/// user-defined or REF types.
		/// </summary>
		public void setNull(java.lang.String arg0, int arg1)
		{
			setNull_mid101.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNull(java.lang.String arg0, int arg1, java.lang.String arg2)
		{
			setNull_mid102.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setRowId(java.lang.String arg0, RowId arg1)
		{
			setRowId_mid103.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setSQLXML(java.lang.String arg0, SQLXML arg1)
		{
			setSQLXML_mid104.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setString(java.lang.String arg0, java.lang.String arg1)
		{
			// Name form of setString. For national-character parameters, setNString is the
			// matching call.
			setString_mid105.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// Must be called after a getter and before the next one. Its answer refers only to the
		/// value that getter read most recently.
		/// </summary>
		public bool wasNull()
		{
			bool __ret = wasNull_mid106.CallBoolean((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		/// <summary>
		/// Out parameters must be registered before execute. The int is a java.sql.Types code and
		/// the trailing String is a type name for user-defined types.
		/// </summary>
		public void registerOutParameter(java.lang.String arg0, int arg1, java.lang.String arg2)
		{
			registerOutParameter_mid107.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		/// <summary>
		/// In this form the third int is the scale used for NUMERIC and DECIMAL out parameters.
		/// </summary>
		public void registerOutParameter(int arg0, int arg1, int arg2)
		{
			registerOutParameter_mid108.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void registerOutParameter(int arg0, int arg1)
		{
			// Index form with only a type code, through registerOutParameter_mid109 with signature
			// (II)V.
			registerOutParameter_mid109.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void registerOutParameter(java.lang.String arg0, int arg1, int arg2)
		{
			// Name form with a scale, through registerOutParameter_mid110. The two ints are passed
			// in order: type code, then scale.
			registerOutParameter_mid110.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void registerOutParameter(java.lang.String arg0, int arg1)
		{
			// Name form with only a type code, through registerOutParameter_mid111.
			registerOutParameter_mid111.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void registerOutParameter(int arg0, int arg1, java.lang.String arg2)
		{
			// Index form with a type name. It is told apart from the (III)V form only by the C#
			// type of the third argument, String versus int.
			registerOutParameter_mid112.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBoolean(int arg0, bool arg1)
		{
			// The index-based setters mirror the name-based ones above, each with its own method
			// ID, here setBoolean_mid113.
			setBoolean_mid113.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setByte(int arg0, byte arg1)
		{
			setByte_mid114.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setDouble(int arg0, double arg1)
		{
			setDouble_mid115.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setFloat(int arg0, float arg1)
		{
			setFloat_mid116.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setInt(int arg0, int arg1)
		{
			// Both arguments are int, so the first argument's C# type alone separates setInt(int,
			// int) from setInt(String, int) at compile time.
			setInt_mid117.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setLong(int arg0, long arg1)
		{
			setLong_mid118.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setShort(int arg0, short arg1)
		{
			setShort_mid119.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setTimestamp(int arg0, Timestamp arg1, java.util.Calendar arg2)
		{
			// Index form with a Calendar, through setTimestamp_mid120.
			setTimestamp_mid120.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setTimestamp(int arg0, Timestamp arg1)
		{
			setTimestamp_mid121.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setURL(int arg0, java.net.URL arg1)
		{
			setURL_mid122.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setTime(int arg0, Time arg1)
		{
			setTime_mid123.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setTime(int arg0, Time arg1, java.util.Calendar arg2)
		{
			setTime_mid124.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		/// <summary>
		/// Returns true when the first result is a ResultSet and false when it is an update count
		/// or when there are no results. Use getResultSet, getUpdateCount and getMoreResults to
		/// walk the results.
		/// </summary>
		public bool execute()
		{
			bool __ret = execute_mid125.CallBoolean((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public void setArray(int arg0, Array arg1)
		{
			// setArray is bound only in an index form, and no name form is looked up.
			setArray_mid126.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setObject(int arg0, java.lang.Object arg1)
		{
			// The index forms of setObject parallel the name forms: no type code, a type code,
			// then a type plus scale or length.
			setObject_mid127.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setObject(int arg0, java.lang.Object arg1, int arg2)
		{
			setObject_mid128.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setObject(int arg0, java.lang.Object arg1, int arg2, int arg3)
		{
			setObject_mid129.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2, arg3);
		}
		
		public void setCharacterStream(int arg0, java.io.Reader arg1, long arg2)
		{
			// The index forms of setCharacterStream are: long length through mid130, no length
			// through mid131 and int length through mid132.
			setCharacterStream_mid130.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setCharacterStream(int arg0, java.io.Reader arg1)
		{
			setCharacterStream_mid131.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setCharacterStream(int arg0, java.io.Reader arg1, int arg2)
		{
			setCharacterStream_mid132.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBytes(int arg0, byte[] arg1)
		{
			// Index form of setBytes. As in the name form, the managed array goes to CallVoid
			// unchanged.
			setBytes_mid133.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setDate(int arg0, Date arg1)
		{
			setDate_mid134.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setDate(int arg0, Date arg1, java.util.Calendar arg2)
		{
			setDate_mid135.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setRef(int arg0, Ref arg1)
		{
			// setRef has only an index form, bound to setRef_mid136.
			setRef_mid136.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// Removes every parameter value set so far. Registered out parameters are a separate
		/// matter and are handled by the driver.
		/// </summary>
		public void clearParameters()
		{
			clearParameters_mid137.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		/// <summary>
		/// The Java side may return null when no metadata is available, but that null is still
		/// wrapped in a non-null ResultSetMetaDataJNIImpl.
		/// </summary>
		public ResultSetMetaData getMetaData()
		{
			ResultSetMetaData __ret = new ResultSetMetaDataJNIImpl(getMetaData_mid138.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		public void setAsciiStream(int arg0, java.io.InputStream arg1, int arg2)
		{
			// The index forms of setAsciiStream run int, none, long in counter order mid139 to
			// mid141.
			setAsciiStream_mid139.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setAsciiStream(int arg0, java.io.InputStream arg1)
		{
			setAsciiStream_mid140.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setAsciiStream(int arg0, java.io.InputStream arg1, long arg2)
		{
			setAsciiStream_mid141.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBigDecimal(int arg0, java.math.BigDecimal arg1)
		{
			setBigDecimal_mid142.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBinaryStream(int arg0, java.io.InputStream arg1, int arg2)
		{
			setBinaryStream_mid143.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBinaryStream(int arg0, java.io.InputStream arg1)
		{
			setBinaryStream_mid144.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBinaryStream(int arg0, java.io.InputStream arg1, long arg2)
		{
			setBinaryStream_mid145.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBlob(int arg0, java.io.InputStream arg1)
		{
			// The index forms of setBlob take a stream, a stream with a long length, or an
			// existing Blob.
			setBlob_mid146.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setBlob(int arg0, java.io.InputStream arg1, long arg2)
		{
			setBlob_mid147.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setBlob(int arg0, Blob arg1)
		{
			setBlob_mid148.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setClob(int arg0, java.io.Reader arg1, long arg2)
		{
			setClob_mid149.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setClob(int arg0, Clob arg1)
		{
			setClob_mid150.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setClob(int arg0, java.io.Reader arg1)
		{
			setClob_mid151.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNCharacterStream(int arg0, java.io.Reader arg1)
		{
			// As with the name forms, setNCharacterStream has no int length overload, so an int
			// length widens to long and reaches setNCharacterStream_mid153.
			setNCharacterStream_mid152.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNCharacterStream(int arg0, java.io.Reader arg1, long arg2)
		{
			setNCharacterStream_mid153.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setNClob(int arg0, java.io.Reader arg1, long arg2)
		{
			setNClob_mid154.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setNClob(int arg0, java.io.Reader arg1)
		{
			setNClob_mid155.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNClob(int arg0, NClob arg1)
		{
			setNClob_mid156.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNString(int arg0, java.lang.String arg1)
		{
			setNString_mid157.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNull(int arg0, int arg1)
		{
			// Index form with a java.sql.Types code, through setNull_mid158.
			setNull_mid158.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setNull(int arg0, int arg1, java.lang.String arg2)
		{
			setNull_mid159.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		public void setRowId(int arg0, RowId arg1)
		{
			setRowId_mid160.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setSQLXML(int arg0, SQLXML arg1)
		{
			setSQLXML_mid161.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		public void setString(int arg0, java.lang.String arg1)
		{
			setString_mid162.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		
		/// <summary>
		/// setUnicodeStream is deprecated in JDBC and many drivers reject it. It is bound here only
		/// so the interface is complete.
		/// </summary>
		public void setUnicodeStream(int arg0, java.io.InputStream arg1, int arg2)
		{
			setUnicodeStream_mid163.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1, arg2);
		}
		
		/// <summary>
		/// A fresh ResultSetJNIImpl wrapper is built on every call, so two calls return two
		/// distinct .NET objects even when the Java result set is the same.
		/// </summary>
		public ResultSet executeQuery()
		{
			ResultSet __ret = new ResultSetJNIImpl(executeQuery_mid164.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		public int executeUpdate()
		{
			// The int result is the driver's row count for the prepared call, passed back
			// unchanged through CallInt.
			int __ret = executeUpdate_mid165.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public void addBatch()
		{
			// Adds the current parameter set to the statement's batch, which executeBatch later
			// runs.
			addBatch_mid166.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		public ParameterMetaData getParameterMetaData()
		{
			// ParameterMetaDataJNIImpl wraps whatever handle comes back, and a new wrapper is made
			// on each call.
			ParameterMetaData __ret = new ParameterMetaDataJNIImpl(getParameterMetaData_mid167.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		/// <summary>
		/// Closes the Java statement. The .NET wrapper stays around afterwards, and any further
		/// call through it reaches a closed statement.
		/// </summary>
		public void close()
		{
			close_mid168.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		/// <summary>
		/// Builds a new ConnectionJNIImpl wrapper each time. Closing that wrapper closes the shared
		/// Java connection that this statement belongs to.
		/// </summary>
		public Connection getConnection()
		{
			Connection __ret = new ConnectionJNIImpl(getConnection_mid169.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		public bool execute(java.lang.String arg0)
		{
			// Passes SQL text to execute_mid170 instead of running the prepared call. The boolean
			// result is read the same way as for execute().
			bool __ret = execute_mid170.CallBoolean((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		/// <summary>
		/// The String[] argument names the generated-key columns to return. It crosses the bridge
		/// as a Java array.
		/// </summary>
		public bool execute(java.lang.String arg0, java.lang.String[] arg1)
		{
			bool __ret = execute_mid171.CallBoolean((Caffeine.Jni.JObject)this, arg0, arg1);
			return __ret;
		}
		
		/// <summary>
		/// The int flag says whether generated keys should be returned.
		/// </summary>
		public bool execute(java.lang.String arg0, int arg1)
		{
			bool __ret = execute_mid172.CallBoolean((Caffeine.Jni.JObject)this, arg0, arg1);
			return __ret;
		}
		
		public bool execute(java.lang.String arg0, int[] arg1)
		{
			// Int-array form: the column indexes of generated keys are passed to the Java call as
			// a Java int array.
			bool __ret = execute_mid173.CallBoolean((Caffeine.Jni.JObject)this, arg0, arg1);
			return __ret;
		}
		
		public bool isClosed()
		{
			// Reports the state of the Java statement. The .NET wrapper keeps no closed flag of
			// its own, so this call is the only way to check.
			bool __ret = isClosed_mid174.CallBoolean((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		/// <summary>
		/// cancel can be called from another thread while a statement is running. Whether that call
		/// is safe depends on the JNI thread attachment that Caffeine.Jni provides for that thread.
		/// </summary>
		public void cancel()
		{
			cancel_mid175.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		/// <summary>
		/// A statement with no warnings returns null from Java, but the result is still wrapped
		/// here, so checking the returned wrapper against C# null is never true.
		/// </summary>
		public SQLWarning getWarnings()
		{
			SQLWarning __ret = new SQLWarning(getWarnings_mid176.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		public void clearWarnings()
		{
			// Clears the Java warning chain. A later getWarnings call still returns a non-null
			// wrapper.
			clearWarnings_mid177.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		public int getFetchSize()
		{
			// The fetch size is only a hint to the driver. A value of 0 means the driver chooses
			// its own size.
			int __ret = getFetchSize_mid178.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public int getMaxRows()
		{
			// Returns 0 when no row limit is set.
			int __ret = getMaxRows_mid179.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public void setEscapeProcessing(bool arg0)
		{
			setEscapeProcessing_mid180.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public void setMaxFieldSize(int arg0)
		{
			setMaxFieldSize_mid181.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public void setMaxRows(int arg0)
		{
			// A value of 0 removes the row limit. The value is passed to the driver unchanged.
			setMaxRows_mid182.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public void setQueryTimeout(int arg0)
		{
			// The timeout is in seconds, with 0 meaning no limit, and is forwarded to
			// setQueryTimeout_mid183.
			setQueryTimeout_mid183.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public int getMaxFieldSize()
		{
			int __ret = getMaxFieldSize_mid184.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public int getQueryTimeout()
		{
			int __ret = getQueryTimeout_mid185.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public int getFetchDirection()
		{
			// The direction is one of the ResultSet fetch-direction constants, returned as a plain
			// int.
			int __ret = getFetchDirection_mid186.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public void setFetchDirection(int arg0)
		{
			setFetchDirection_mid187.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public void setFetchSize(int arg0)
		{
			setFetchSize_mid188.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public ResultSet executeQuery(java.lang.String arg0)
		{
			// Runs SQL text through executeQuery_mid189 and wraps the result in a new
			// ResultSetJNIImpl, as the no-argument executeQuery does.
			ResultSet __ret = new ResultSetJNIImpl(executeQuery_mid189.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public int executeUpdate(java.lang.String arg0, int arg1)
		{
			int __ret = executeUpdate_mid190.CallInt((Caffeine.Jni.JObject)this, arg0, arg1);
			return __ret;
		}
		
		public int executeUpdate(java.lang.String arg0, int[] arg1)
		{
			int __ret = executeUpdate_mid191.CallInt((Caffeine.Jni.JObject)this, arg0, arg1);
			return __ret;
		}
		
		public int executeUpdate(java.lang.String arg0)
		{
			int __ret = executeUpdate_mid192.CallInt((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public int executeUpdate(java.lang.String arg0, java.lang.String[] arg1)
		{
			int __ret = executeUpdate_mid193.CallInt((Caffeine.Jni.JObject)this, arg0, arg1);
			return __ret;
		}
		
		public ResultSet getResultSet()
		{
			// Picks up the current result after execute. JDBC expects this to be called only once
			// per result, and each call here builds a new wrapper.
			ResultSet __ret = new ResultSetJNIImpl(getResultSet_mid194.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		public void addBatch(java.lang.String arg0)
		{
			// Adds SQL text to the batch, unlike addBatch(), which adds the current parameter set.
			addBatch_mid195.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public void clearBatch()
		{
			// Empties the batch on the Java side. Nothing about the batch is cached in the
			// wrapper.
			clearBatch_mid196.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		public void closeOnCompletion()
		{
			// After this call, the driver closes the statement once all of its result sets are
			// closed.
			closeOnCompletion_mid197.CallVoid((Caffeine.Jni.JObject)this);
		}
		
		/// <summary>
		/// The Java int[] is copied into a managed int[]. Each entry is an update count or one of
		/// the JDBC status constants.
		/// </summary>
		public int[] executeBatch()
		{
			Caffeine.Jni.JIntArray __ret = new Caffeine.Jni.JIntArray(executeBatch_mid198.CallObject((Caffeine.Jni.JObject)this));
			// Each entry of the copied array belongs to one batched command, in the order the
			// commands were added.
			return (int[]) ((Caffeine.Jni.JArray) __ret).Elements;
		}
		
		public ResultSet getGeneratedKeys()
		{
			// Generated keys come back as an ordinary ResultSetJNIImpl. They have to be requested
			// on the execute or executeUpdate call that produced them.
			ResultSet __ret = new ResultSetJNIImpl(getGeneratedKeys_mid199.CallObject((Caffeine.Jni.JObject)this));
			return __ret;
		}
		
		/// <summary>
		/// The int argument chooses what happens to the current ResultSet: close it, keep it, or
		/// close all open results.
		/// </summary>
		public bool getMoreResults(int arg0)
		{
			bool __ret = getMoreResults_mid200.CallBoolean((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
		
		public bool getMoreResults()
		{
			// The no-argument form closes the current ResultSet before moving on. It returns true
			// only when the next result is a ResultSet.
			bool __ret = getMoreResults_mid201.CallBoolean((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public int getResultSetConcurrency()
		{
			// getResultSetConcurrency, getResultSetHoldability and getResultSetType return
			// ResultSet constant codes as plain ints, to compare against those JDBC constants.
			int __ret = getResultSetConcurrency_mid202.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public int getResultSetHoldability()
		{
			int __ret = getResultSetHoldability_mid203.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public int getResultSetType()
		{
			int __ret = getResultSetType_mid204.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		/// <summary>
		/// Returns -1 when the current result is a ResultSet or when there are no more results, so
		/// this value also marks the end of a loop that walks the results.
		/// </summary>
		public int getUpdateCount()
		{
			int __ret = getUpdateCount_mid205.CallInt((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public bool isCloseOnCompletion()
		{
			bool __ret = isCloseOnCompletion_mid206.CallBoolean((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public bool isPoolable()
		{
			// Poolability is a hint to a statement pool, and setPoolable below changes it on the
			// Java side.
			bool __ret = isPoolable_mid207.CallBoolean((Caffeine.Jni.JObject)this);
			return __ret;
		}
		
		public void setCursorName(java.lang.String arg0)
		{
			// The cursor name is sent as a java.lang.String and is used by positioned updates or
			// deletes.
			setCursorName_mid208.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		public void setPoolable(bool arg0)
		{
			setPoolable_mid209.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}
		
		/// <summary>
		/// The returned object is wrapped as java.lang.Object. The caller must rewrap it as the
		/// interface that matches the Class argument.
		/// </summary>
		public java.lang.Object unwrap(java.lang.Class arg0)
		{
			java.lang.Object __ret = new java.lang.Object(unwrap_mid210.CallObject((Caffeine.Jni.JObject)this, arg0));
			return __ret;
		}
		
		public bool isWrapperFor(java.lang.Class arg0)
		{
			// Check this before calling unwrap. It reports whether the driver object implements or
			// wraps the interface given as the Class argument.
			bool __ret = isWrapperFor_mid211.CallBoolean((Caffeine.Jni.JObject)this, arg0);
			return __ret;
		}
	}
}
