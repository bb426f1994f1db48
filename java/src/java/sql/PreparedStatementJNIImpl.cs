/*
 * Lets C# code use a Java PreparedStatement object through JNI by forwarding each interface method
 * to the matching Java method. The static constructor resolves the Java class once. It then looks
 * up one method handle per Java overload, by name and JNI type descriptor, and stores them in
 * static fields shared by every instance. Each instance wraps a Java object reference given to its
 * constructor. Its methods pass that reference and their arguments to the cached handle's
 * CallVoid, CallBoolean, CallInt or CallObject. Object results are wrapped in a JNI-backed C#
 * type, and the int array from executeBatch becomes a C# int[].
 */
namespace java.sql
{
	using Caffeine.Jni;

	public sealed class PreparedStatementJNIImpl : global::java.lang.Object, PreparedStatement
	{
		/// <summary>
		/// Handle to the Java interface java/sql/PreparedStatement. Every method handle below is
		/// resolved from it, and the JClass property returns it.
		/// </summary>
		static readonly JClass clazz;

		/// <summary>
		/// One cached method handle per Java overload. The numeric suffix keeps same-named
		/// overloads, such as the two setTimestamp handles, apart. It follows the order of
		/// assignment in the static constructor. Each field is assigned once there and shared by
		/// all instances.
		/// </summary>
		static readonly JMethod setBoolean_mid0, setByte_mid1, setDouble_mid2, setFloat_mid3, setInt_mid4;
		static readonly JMethod setLong_mid5, setShort_mid6, setTimestamp_mid7, setTimestamp_mid8, setURL_mid9;
		static readonly JMethod setTime_mid10, setTime_mid11, execute_mid12, setArray_mid13, setObject_mid14;
		static readonly JMethod setObject_mid15, setObject_mid16, setCharacterStream_mid17, setCharacterStream_mid18, setCharacterStream_mid19;
		static readonly JMethod setBytes_mid20, setDate_mid21, setDate_mid22, setRef_mid23, clearParameters_mid24;
		static readonly JMethod getMetaData_mid25, setAsciiStream_mid26, setAsciiStream_mid27, setAsciiStream_mid28, setBigDecimal_mid29;
		static readonly JMethod setBinaryStream_mid30, setBinaryStream_mid31, setBinaryStream_mid32, setBlob_mid33, setBlob_mid34;
		static readonly JMethod setBlob_mid35, setClob_mid36, setClob_mid37, setClob_mid38, setNCharacterStream_mid39;
		static readonly JMethod setNCharacterStream_mid40, setNClob_mid41, setNClob_mid42, setNClob_mid43, setNString_mid44;
		static readonly JMethod setNull_mid45, setNull_mid46, setRowId_mid47, setSQLXML_mid48, setString_mid49;
		static readonly JMethod setUnicodeStream_mid50, executeQuery_mid51, executeUpdate_mid52, addBatch_mid53, getParameterMetaData_mid54;
		static readonly JMethod close_mid55, getConnection_mid56, execute_mid57, execute_mid58, execute_mid59;
		static readonly JMethod execute_mid60, isClosed_mid61, cancel_mid62, getWarnings_mid63, clearWarnings_mid64;
		static readonly JMethod getFetchSize_mid65, getMaxRows_mid66, setEscapeProcessing_mid67, setMaxFieldSize_mid68, setMaxRows_mid69;
		static readonly JMethod setQueryTimeout_mid70, getMaxFieldSize_mid71, getQueryTimeout_mid72, getFetchDirection_mid73, setFetchDirection_mid74;
		static readonly JMethod setFetchSize_mid75, executeQuery_mid76, executeUpdate_mid77, executeUpdate_mid78, executeUpdate_mid79;
		static readonly JMethod executeUpdate_mid80, getResultSet_mid81, addBatch_mid82, clearBatch_mid83, closeOnCompletion_mid84;
		static readonly JMethod executeBatch_mid85, getGeneratedKeys_mid86, getMoreResults_mid87, getMoreResults_mid88, getResultSetConcurrency_mid89;
		static readonly JMethod getResultSetHoldability_mid90, getResultSetType_mid91, getUpdateCount_mid92, isCloseOnCompletion_mid93, isPoolable_mid94;
		static readonly JMethod setCursorName_mid95, setPoolable_mid96, unwrap_mid97, isWrapperFor_mid98;

		/// <summary>
		/// Runs once, before the type is first used, so every instance finds the handles already
		/// resolved. clazz is set first because each GetMethod call below goes through it.
		/// </summary>
		static PreparedStatementJNIImpl()
		{
			clazz = JClass.ForName("java/sql/PreparedStatement");

			setBoolean_mid0 = clazz.GetMethod("setBoolean", "(IZ)V");
			setByte_mid1 = clazz.GetMethod("setByte", "(IB)V");
			setDouble_mid2 = clazz.GetMethod("setDouble", "(ID)V");
			setFloat_mid3 = clazz.GetMethod("setFloat", "(IF)V");
			setInt_mid4 = clazz.GetMethod("setInt", "(II)V");
			setLong_mid5 = clazz.GetMethod("setLong", "(IJ)V");
			setShort_mid6 = clazz.GetMethod("setShort", "(IS)V");
			// These two overloads share a name and differ only in descriptor: mid7 takes an extra
			// Calendar and mid8 does not. Each C# overload below calls the handle whose descriptor
			// matches its own parameter list.
			setTimestamp_mid7 = clazz.GetMethod("setTimestamp", "(ILjava/sql/Timestamp;Ljava/util/Calendar;)V");
			setTimestamp_mid8 = clazz.GetMethod("setTimestamp", "(ILjava/sql/Timestamp;)V");
			setURL_mid9 = clazz.GetMethod("setURL", "(ILjava/net/URL;)V");
			setTime_mid10 = clazz.GetMethod("setTime", "(ILjava/sql/Time;)V");
			setTime_mid11 = clazz.GetMethod("setTime", "(ILjava/sql/Time;Ljava/util/Calendar;)V");
			execute_mid12 = clazz.GetMethod("execute", "()Z");
			setArray_mid13 = clazz.GetMethod("setArray", "(ILjava/sql/Array;)V");
			setObject_mid14 = clazz.GetMethod("setObject", "(ILjava/lang/Object;)V");
			setObject_mid15 = clazz.GetMethod("setObject", "(ILjava/lang/Object;I)V");
			setObject_mid16 = clazz.GetMethod("setObject", "(ILjava/lang/Object;II)V");
			// The three setCharacterStream handles differ only in the length argument: J (long)
			// here, none in mid18 and I (int) in mid19. The C# overloads are paired with them by
			// that length type.
			setCharacterStream_mid17 = clazz.GetMethod("setCharacterStream", "(ILjava/io/Reader;J)V");
			setCharacterStream_mid18 = clazz.GetMethod("setCharacterStream", "(ILjava/io/Reader;)V");
			setCharacterStream_mid19 = clazz.GetMethod("setCharacterStream", "(ILjava/io/Reader;I)V");
			// [B is a Java byte array, which matches the C# byte[] parameter of setBytes.
			setBytes_mid20 = clazz.GetMethod("setBytes", "(I[B)V");
			setDate_mid21 = clazz.GetMethod("setDate", "(ILjava/sql/Date;)V");
			setDate_mid22 = clazz.GetMethod("setDate", "(ILjava/sql/Date;Ljava/util/Calendar;)V");
			setRef_mid23 = clazz.GetMethod("setRef", "(ILjava/sql/Ref;)V");
			clearParameters_mid24 = clazz.GetMethod("clearParameters", "()V");
			getMetaData_mid25 = clazz.GetMethod("getMetaData", "()Ljava/sql/ResultSetMetaData;");
			setAsciiStream_mid26 = clazz.GetMethod("setAsciiStream", "(ILjava/io/InputStream;I)V");
			setAsciiStream_mid27 = clazz.GetMethod("setAsciiStream", "(ILjava/io/InputStream;)V");
			setAsciiStream_mid28 = clazz.GetMethod("setAsciiStream", "(ILjava/io/InputStream;J)V");
			setBigDecimal_mid29 = clazz.GetMethod("setBigDecimal", "(ILjava/math/BigDecimal;)V");
			setBinaryStream_mid30 = clazz.GetMethod("setBinaryStream", "(ILjava/io/InputStream;I)V");
			setBinaryStream_mid31 = clazz.GetMethod("setBinaryStream", "(ILjava/io/InputStream;)V");
			setBinaryStream_mid32 = clazz.GetMethod("setBinaryStream", "(ILjava/io/InputStream;J)V");
			setBlob_mid33 = clazz.GetMethod("setBlob", "(ILjava/io/InputStream;)V");
			setBlob_mid34 = clazz.GetMethod("setBlob", "(ILjava/io/InputStream;J)V");
			setBlob_mid35 = clazz.GetMethod("setBlob", "(ILjava/sql/Blob;)V");
			setClob_mid36 = clazz.GetMethod("setClob", "(ILjava/io/Reader;J)V");
			setClob_mid37 = clazz.GetMethod("setClob", "(ILjava/sql/Clob;)V");
			setClob_mid38 = clazz.GetMethod("setClob", "(ILjava/io/Reader;)V");
			setNCharacterStream_mid39 = clazz.GetMethod("setNCharacterStream", "(ILjava/io/Reader;)V");
			setNCharacterStream_mid40 = clazz.GetMethod("setNCharacterStream", "(ILjava/io/Reader;J)V");
			setNClob_mid41 = clazz.GetMethod("setNClob", "(ILjava/io/Reader;J)V");
			setNClob_mid42 = clazz.GetMethod("setNClob", "(ILjava/io/Reader;)V");
			setNClob_mid43 = clazz.GetMethod("setNClob", "(ILjava/sql/NClob;)V");
			setNString_mid44 = clazz.GetMethod("setNString", "(ILjava/lang/String;)V");
			// setNull has a two-int form and a form that adds a String after the type code. These
			// match the two C# setNull overloads.
			setNull_mid45 = clazz.GetMethod("setNull", "(II)V");
			setNull_mid46 = clazz.GetMethod("setNull", "(IILjava/lang/String;)V");
			setRowId_mid47 = clazz.GetMethod("setRowId", "(ILjava/sql/RowId;)V");
			setSQLXML_mid48 = clazz.GetMethod("setSQLXML", "(ILjava/sql/SQLXML;)V");
			setString_mid49 = clazz.GetMethod("setString", "(ILjava/lang/String;)V");
			setUnicodeStream_mid50 = clazz.GetMethod("setUnicodeStream", "(ILjava/io/InputStream;I)V");
			// The parameterless executeQuery and executeUpdate run the SQL the Java statement was
			// prepared with. The forms resolved further down (mid76 to mid80) take SQL text as an
			// argument instead.
			executeQuery_mid51 = clazz.GetMethod("executeQuery", "()Ljava/sql/ResultSet;");
			executeUpdate_mid52 = clazz.GetMethod("executeUpdate", "()I");
			addBatch_mid53 = clazz.GetMethod("addBatch", "()V");
			getParameterMetaData_mid54 = clazz.GetMethod("getParameterMetaData", "()Ljava/sql/ParameterMetaData;");
			close_mid55 = clazz.GetMethod("close", "()V");
			getConnection_mid56 = clazz.GetMethod("getConnection", "()Ljava/sql/Connection;");
			// Several descriptors from here on take a SQL string as their first argument. These
			// execute overloads end in Z, so their Java boolean result is read back through
			// CallBoolean.
			execute_mid57 = clazz.GetMethod("execute", "(Ljava/lang/String;)Z");
			execute_mid58 = clazz.GetMethod("execute", "(Ljava/lang/String;[Ljava/lang/String;)Z");
			execute_mid59 = clazz.GetMethod("execute", "(Ljava/lang/String;I)Z");
			execute_mid60 = clazz.GetMethod("execute", "(Ljava/lang/String;[I)Z");
			isClosed_mid61 = clazz.GetMethod("isClosed", "()Z");
			cancel_mid62 = clazz.GetMethod("cancel", "()V");
			getWarnings_mid63 = clazz.GetMethod("getWarnings", "()Ljava/sql/SQLWarning;");
			clearWarnings_mid64 = clazz.GetMethod("clearWarnings", "()V");
			getFetchSize_mid65 = clazz.GetMethod("getFetchSize", "()I");
			getMaxRows_mid66 = clazz.GetMethod("getMaxRows", "()I");
			setEscapeProcessing_mid67 = clazz.GetMethod("setEscapeProcessing", "(Z)V");
			setMaxFieldSize_mid68 = clazz.GetMethod("setMaxFieldSize", "(I)V");
			setMaxRows_mid69 = clazz.GetMethod("setMaxRows", "(I)V");
			setQueryTimeout_mid70 = clazz.GetMethod("setQueryTimeout", "(I)V");
			getMaxFieldSize_mid71 = clazz.GetMethod("getMaxFieldSize", "()I");
			getQueryTimeout_mid72 = clazz.GetMethod("getQueryTimeout", "()I");
			getFetchDirection_mid73 = clazz.GetMethod("getFetchDirection", "()I");
			setFetchDirection_mid74 = clazz.GetMethod("setFetchDirection", "(I)V");
			setFetchSize_mid75 = clazz.GetMethod("setFetchSize", "(I)V");
			executeQuery_mid76 = clazz.GetMethod("executeQuery", "(Ljava/lang/String;)Ljava/sql/ResultSet;");
			executeUpdate_mid77 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;I)I");
			executeUpdate_mid78 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;[I)I");
			executeUpdate_mid79 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;)I");
			executeUpdate_mid80 = clazz.GetMethod("executeUpdate", "(Ljava/lang/String;[Ljava/lang/String;)I");
			getResultSet_mid81 = clazz.GetMethod("getResultSet", "()Ljava/sql/ResultSet;");
			addBatch_mid82 = clazz.GetMethod("addBatch", "(Ljava/lang/String;)V");
			clearBatch_mid83 = clazz.GetMethod("clearBatch", "()V");
			closeOnCompletion_mid84 = clazz.GetMethod("closeOnCompletion", "()V");
			executeBatch_mid85 = clazz.GetMethod("executeBatch", "()[I");
			getGeneratedKeys_mid86 = clazz.GetMethod("getGeneratedKeys", "()Ljava/sql/ResultSet;");
			getMoreResults_mid87 = clazz.GetMethod("getMoreResults", "(I)Z");
			getMoreResults_mid88 = clazz.GetMethod("getMoreResults", "()Z");
			getResultSetConcurrency_mid89 = clazz.GetMethod("getResultSetConcurrency", "()I");
			getResultSetHoldability_mid90 = clazz.GetMethod("getResultSetHoldability", "()I");
			getResultSetType_mid91 = clazz.GetMethod("getResultSetType", "()I");
			getUpdateCount_mid92 = clazz.GetMethod("getUpdateCount", "()I");
			isCloseOnCompletion_mid93 = clazz.GetMethod("isCloseOnCompletion", "()Z");
			isPoolable_mid94 = clazz.GetMethod("isPoolable", "()Z");
			setCursorName_mid95 = clazz.GetMethod("setCursorName", "(Ljava/lang/String;)V");
			setPoolable_mid96 = clazz.GetMethod("setPoolable", "(Z)V");
			// unwrap is declared to return java/lang/Object, so the C# method can only wrap the
			// result as a plain Object.
			unwrap_mid97 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
			isWrapperFor_mid98 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
		}

		/// <summary>
		/// Wraps an existing Java object reference. Every handle above is resolved on the
		/// PreparedStatement interface, so the reference passed here is the one those calls run
		/// against.
		/// </summary>
		public PreparedStatementJNIImpl(JObject other) : base(other)
		{
		}

		/// <summary>
		/// Hides the inherited static JClass. Asking this wrapper type for its Java class therefore
		/// yields the PreparedStatement interface rather than the base type's class.
		/// </summary>
		public new static JClass JClass {
			get {
				return clazz;
			}
		}

		/// <summary>
		/// Each setter takes the 1-based JDBC parameter index in arg0 and the value in arg1. For
		/// example, setBoolean(1, true) binds true to the first placeholder in the prepared SQL.
		/// </summary>
		public void setBoolean(int arg0, bool arg1)
		{
			// Passes this wrapper as the target object. Arguments follow the descriptor (IZ)V:
			// index first, then value.
			setBoolean_mid0.CallVoid(this, arg0, arg1);
		}

		public void setByte(int arg0, byte arg1)
		{
			setByte_mid1.CallVoid(this, arg0, arg1);
		}

		public void setDouble(int arg0, double arg1)
		{
			setDouble_mid2.CallVoid(this, arg0, arg1);
		}

		public void setFloat(int arg0, float arg1)
		{
			setFloat_mid3.CallVoid(this, arg0, arg1);
		}

		public void setInt(int arg0, int arg1)
		{
			setInt_mid4.CallVoid(this, arg0, arg1);
		}

		public void setLong(int arg0, long arg1)
		{
			setLong_mid5.CallVoid(this, arg0, arg1);
		}

		public void setShort(int arg0, short arg1)
		{
			setShort_mid6.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The Calendar in arg2 is handed to Java with the timestamp. The two-argument overload
		/// below leaves it out and uses the other handle, mid8.
		/// </summary>
		public void setTimestamp(int arg0, global::java.sql.Timestamp arg1, global::java.util.Calendar arg2)
		{
			setTimestamp_mid7.CallVoid(this, arg0, arg1, arg2);
		}

		public void setTimestamp(int arg0, global::java.sql.Timestamp arg1)
		{
			setTimestamp_mid8.CallVoid(this, arg0, arg1);
		}

		public void setURL(int arg0, global::java.net.URL arg1)
		{
			setURL_mid9.CallVoid(this, arg0, arg1);
		}

		public void setTime(int arg0, global::java.sql.Time arg1)
		{
			setTime_mid10.CallVoid(this, arg0, arg1);
		}

		public void setTime(int arg0, global::java.sql.Time arg1, global::java.util.Calendar arg2)
		{
			setTime_mid11.CallVoid(this, arg0, arg1, arg2);
		}

		/// <summary>
		/// Runs the prepared SQL. It returns the Java boolean, which JDBC sets to true when the
		/// first result is a ResultSet.
		/// </summary>
		public bool execute()
		{
			var __result = execute_mid12.CallBoolean(this);
			return __result;
		}

		public void setArray(int arg0, global::java.sql.Array arg1)
		{
			setArray_mid13.CallVoid(this, arg0, arg1);
		}

		public void setObject(int arg0, global::java.lang.Object arg1)
		{
			setObject_mid14.CallVoid(this, arg0, arg1);
		}

		public void setObject(int arg0, global::java.lang.Object arg1, int arg2)
		{
			setObject_mid15.CallVoid(this, arg0, arg1, arg2);
		}

		public void setObject(int arg0, global::java.lang.Object arg1, int arg2, int arg3)
		{
			// arg2 and arg3 are both ints, passed in this order to match (ILjava/lang/Object;II)V.
			// Swapping them would send each value into the other Java parameter.
			setObject_mid16.CallVoid(this, arg0, arg1, arg2, arg3);
		}

		public void setCharacterStream(int arg0, global::java.io.Reader arg1, long arg2)
		{
			setCharacterStream_mid17.CallVoid(this, arg0, arg1, arg2);
		}

		public void setCharacterStream(int arg0, global::java.io.Reader arg1)
		{
			setCharacterStream_mid18.CallVoid(this, arg0, arg1);
		}

		public void setCharacterStream(int arg0, global::java.io.Reader arg1, int arg2)
		{
			setCharacterStream_mid19.CallVoid(this, arg0, arg1, arg2);
		}

		public void setBytes(int arg0, byte[] arg1)
		{
			setBytes_mid20.CallVoid(this, arg0, arg1);
		}

		public void setDate(int arg0, global::java.sql.Date arg1)
		{
			setDate_mid21.CallVoid(this, arg0, arg1);
		}

		public void setDate(int arg0, global::java.sql.Date arg1, global::java.util.Calendar arg2)
		{
			setDate_mid22.CallVoid(this, arg0, arg1, arg2);
		}

		public void setRef(int arg0, global::java.sql.Ref arg1)
		{
			setRef_mid23.CallVoid(this, arg0, arg1);
		}

		public void clearParameters()
		{
			clearParameters_mid24.CallVoid(this);
		}

		public global::java.sql.ResultSetMetaData getMetaData()
		{
			// CallObject returns the raw Java reference. It is wrapped in ResultSetMetaDataJNIImpl
			// so callers get the ResultSetMetaData interface type.
			var __result = new ResultSetMetaDataJNIImpl(getMetaData_mid25.CallObject(this));
			return __result;
		}

		/// <summary>
		/// The int length here goes to the I-descriptor handle mid26. The long-length overload
		/// below uses mid28, and the one without a length uses mid27.
		/// </summary>
		public void setAsciiStream(int arg0, global::java.io.InputStream arg1, int arg2)
		{
			setAsciiStream_mid26.CallVoid(this, arg0, arg1, arg2);
		}

		public void setAsciiStream(int arg0, global::java.io.InputStream arg1)
		{
			setAsciiStream_mid27.CallVoid(this, arg0, arg1);
		}

		public void setAsciiStream(int arg0, global::java.io.InputStream arg1, long arg2)
		{
			setAsciiStream_mid28.CallVoid(this, arg0, arg1, arg2);
		}

		public void setBigDecimal(int arg0, global::java.math.BigDecimal arg1)
		{
			setBigDecimal_mid29.CallVoid(this, arg0, arg1);
		}

		public void setBinaryStream(int arg0, global::java.io.InputStream arg1, int arg2)
		{
			setBinaryStream_mid30.CallVoid(this, arg0, arg1, arg2);
		}

		public void setBinaryStream(int arg0, global::java.io.InputStream arg1)
		{
			setBinaryStream_mid31.CallVoid(this, arg0, arg1);
		}

		public void setBinaryStream(int arg0, global::java.io.InputStream arg1, long arg2)
		{
			setBinaryStream_mid32.CallVoid(this, arg0, arg1, arg2);
		}

		public void setBlob(int arg0, global::java.io.InputStream arg1)
		{
			setBlob_mid33.CallVoid(this, arg0, arg1);
		}

		public void setBlob(int arg0, global::java.io.InputStream arg1, long arg2)
		{
			setBlob_mid34.CallVoid(this, arg0, arg1, arg2);
		}

		public void setBlob(int arg0, global::java.sql.Blob arg1)
		{
			setBlob_mid35.CallVoid(this, arg0, arg1);
		}

		public void setClob(int arg0, global::java.io.Reader arg1, long arg2)
		{
			setClob_mid36.CallVoid(this, arg0, arg1, arg2);
		}

		public void setClob(int arg0, global::java.sql.Clob arg1)
		{
			setClob_mid37.CallVoid(this, arg0, arg1);
		}

		public void setClob(int arg0, global::java.io.Reader arg1)
		{
			setClob_mid38.CallVoid(this, arg0, arg1);
		}

		public void setNCharacterStream(int arg0, global::java.io.Reader arg1)
		{
			setNCharacterStream_mid39.CallVoid(this, arg0, arg1);
		}

		public void setNCharacterStream(int arg0, global::java.io.Reader arg1, long arg2)
		{
			setNCharacterStream_mid40.CallVoid(this, arg0, arg1, arg2);
		}

		public void setNClob(int arg0, global::java.io.Reader arg1, long arg2)
		{
			setNClob_mid41.CallVoid(this, arg0, arg1, arg2);
		}

		public void setNClob(int arg0, global::java.io.Reader arg1)
		{
			setNClob_mid42.CallVoid(this, arg0, arg1);
		}

		public void setNClob(int arg0, global::java.sql.NClob arg1)
		{
			setNClob_mid43.CallVoid(this, arg0, arg1);
		}

		public void setNString(int arg0, global::java.lang.String arg1)
		{
			setNString_mid44.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// arg1 is the SQL type code from java.sql.Types. Java uses it to bind a typed null at
		/// parameter index arg0.
		/// </summary>
		public void setNull(int arg0, int arg1)
		{
			setNull_mid45.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// arg2 carries the type name string that the three-argument Java overload takes along with
		/// the type code.
		/// </summary>
		public void setNull(int arg0, int arg1, global::java.lang.String arg2)
		{
			setNull_mid46.CallVoid(this, arg0, arg1, arg2);
		}

		public void setRowId(int arg0, global::java.sql.RowId arg1)
		{
			setRowId_mid47.CallVoid(this, arg0, arg1);
		}

		public void setSQLXML(int arg0, global::java.sql.SQLXML arg1)
		{
			setSQLXML_mid48.CallVoid(this, arg0, arg1);
		}

		public void setString(int arg0, global::java.lang.String arg1)
		{
			setString_mid49.CallVoid(this, arg0, arg1);
		}

		public void setUnicodeStream(int arg0, global::java.io.InputStream arg1, int arg2)
		{
			setUnicodeStream_mid50.CallVoid(this, arg0, arg1, arg2);
		}

		public global::java.sql.ResultSet executeQuery()
		{
			// A new ResultSetJNIImpl wraps the returned Java reference on every call, so two calls
			// give two distinct C# wrapper objects.
			var __result = new ResultSetJNIImpl(executeQuery_mid51.CallObject(this));
			return __result;
		}

		public int executeUpdate()
		{
			// CallInt returns the Java int update count, which this method passes back as is.
			var __result = executeUpdate_mid52.CallInt(this);
			return __result;
		}

		public void addBatch()
		{
			addBatch_mid53.CallVoid(this);
		}

		public global::java.sql.ParameterMetaData getParameterMetaData()
		{
			var __result = new ParameterMetaDataJNIImpl(getParameterMetaData_mid54.CallObject(this));
			return __result;
		}

		public void close()
		{
			// Forwards to Java close. This class declares no instance fields of its own to
			// release.
			close_mid55.CallVoid(this);
		}

		public global::java.sql.Connection getConnection()
		{
			// Wraps the Java Connection reference in ConnectionJNIImpl so callers get the
			// Connection interface type.
			var __result = new ConnectionJNIImpl(getConnection_mid56.CallObject(this));
			return __result;
		}

		public bool execute(global::java.lang.String arg0)
		{
			// Uses the handle resolved with descriptor (Ljava/lang/String;)Z, which takes SQL
			// text. The parameterless execute uses execute_mid12 instead.
			var __result = execute_mid57.CallBoolean(this, arg0);
			return __result;
		}

		public bool execute(global::java.lang.String arg0, global::java.lang.String[] arg1)
		{
			// This overload and the next two pass their second argument, a String array, an int or
			// an int array, to the handle whose descriptor has that type. Each must stay paired
			// with its own handle.
			var __result = execute_mid58.CallBoolean(this, arg0, arg1);
			return __result;
		}

		public bool execute(global::java.lang.String arg0, int arg1)
		{
			var __result = execute_mid59.CallBoolean(this, arg0, arg1);
			return __result;
		}

		public bool execute(global::java.lang.String arg0, int[] arg1)
		{
			var __result = execute_mid60.CallBoolean(this, arg0, arg1);
			return __result;
		}

		public bool isClosed()
		{
			var __result = isClosed_mid61.CallBoolean(this);
			return __result;
		}

		public void cancel()
		{
			cancel_mid62.CallVoid(this);
		}

		public global::java.sql.SQLWarning getWarnings()
		{
			// The warning reference is wrapped by constructing SQLWarning directly. The
			// interface-typed results elsewhere use a JNIImpl class instead.
			var __result = new SQLWarning(getWarnings_mid63.CallObject(this));
			return __result;
		}

		public void clearWarnings()
		{
			clearWarnings_mid64.CallVoid(this);
		}

		public int getFetchSize()
		{
			var __result = getFetchSize_mid65.CallInt(this);
			return __result;
		}

		public int getMaxRows()
		{
			var __result = getMaxRows_mid66.CallInt(this);
			return __result;
		}

		public void setEscapeProcessing(bool arg0)
		{
			setEscapeProcessing_mid67.CallVoid(this, arg0);
		}

		public void setMaxFieldSize(int arg0)
		{
			setMaxFieldSize_mid68.CallVoid(this, arg0);
		}

		public void setMaxRows(int arg0)
		{
			setMaxRows_mid69.CallVoid(this, arg0);
		}

		public void setQueryTimeout(int arg0)
		{
			setQueryTimeout_mid70.CallVoid(this, arg0);
		}

		public int getMaxFieldSize()
		{
			var __result = getMaxFieldSize_mid71.CallInt(this);
			return __result;
		}

		public int getQueryTimeout()
		{
			var __result = getQueryTimeout_mid72.CallInt(this);
			return __result;
		}

		public int getFetchDirection()
		{
			var __result = getFetchDirection_mid73.CallInt(this);
			return __result;
		}

		public void setFetchDirection(int arg0)
		{
			setFetchDirection_mid74.CallVoid(this, arg0);
		}

		public void setFetchSize(int arg0)
		{
			setFetchSize_mid75.CallVoid(this, arg0);
		}

		public global::java.sql.ResultSet executeQuery(global::java.lang.String arg0)
		{
			// Wraps the result the same way as the parameterless executeQuery, but calls the
			// handle that takes a SQL string.
			var __result = new ResultSetJNIImpl(executeQuery_mid76.CallObject(this, arg0));
			return __result;
		}

		public int executeUpdate(global::java.lang.String arg0, int arg1)
		{
			// arg1 is an int flag. The next two overloads take an int array of column indexes or a
			// String array of column names instead, each with its own handle.
			var __result = executeUpdate_mid77.CallInt(this, arg0, arg1);
			return __result;
		}

		public int executeUpdate(global::java.lang.String arg0, int[] arg1)
		{
			var __result = executeUpdate_mid78.CallInt(this, arg0, arg1);
			return __result;
		}

		public int executeUpdate(global::java.lang.String arg0)
		{
			var __result = executeUpdate_mid79.CallInt(this, arg0);
			return __result;
		}

		public int executeUpdate(global::java.lang.String arg0, global::java.lang.String[] arg1)
		{
			var __result = executeUpdate_mid80.CallInt(this, arg0, arg1);
			return __result;
		}

		public global::java.sql.ResultSet getResultSet()
		{
			var __result = new ResultSetJNIImpl(getResultSet_mid81.CallObject(this));
			return __result;
		}

		public void addBatch(global::java.lang.String arg0)
		{
			// Adds SQL text to the batch through the String-taking handle mid82. The parameterless
			// addBatch uses mid53, which adds the current parameter set.
			addBatch_mid82.CallVoid(this, arg0);
		}

		public void clearBatch()
		{
			clearBatch_mid83.CallVoid(this);
		}

		public void closeOnCompletion()
		{
			closeOnCompletion_mid84.CallVoid(this);
		}

		public int[] executeBatch()
		{
			// The Java int[] comes back as an object reference and is wrapped in JIntArray before
			// its elements are read.
			var __result = new JIntArray(executeBatch_mid85.CallObject(this));
			// Elements is cast to int[] to match the return type. For example, a batch of three
			// statements yields a three-element array of per-statement counts.
			return (int[]) __result.Elements;
		}

		public global::java.sql.ResultSet getGeneratedKeys()
		{
			// The generated-keys result is wrapped in a new ResultSetJNIImpl, like the other
			// ResultSet-returning methods.
			var __result = new ResultSetJNIImpl(getGeneratedKeys_mid86.CallObject(this));
			return __result;
		}

		public bool getMoreResults(int arg0)
		{
			// arg0 is passed as the int argument of Java getMoreResults(int). The other overload
			// calls the parameterless form through mid88.
			var __result = getMoreResults_mid87.CallBoolean(this, arg0);
			return __result;
		}

		public bool getMoreResults()
		{
			var __result = getMoreResults_mid88.CallBoolean(this);
			return __result;
		}

		public int getResultSetConcurrency()
		{
			var __result = getResultSetConcurrency_mid89.CallInt(this);
			return __result;
		}

		public int getResultSetHoldability()
		{
			var __result = getResultSetHoldability_mid90.CallInt(this);
			return __result;
		}

		public int getResultSetType()
		{
			var __result = getResultSetType_mid91.CallInt(this);
			return __result;
		}

		public int getUpdateCount()
		{
			var __result = getUpdateCount_mid92.CallInt(this);
			return __result;
		}

		public bool isCloseOnCompletion()
		{
			var __result = isCloseOnCompletion_mid93.CallBoolean(this);
			return __result;
		}

		public bool isPoolable()
		{
			var __result = isPoolable_mid94.CallBoolean(this);
			return __result;
		}

		public void setCursorName(global::java.lang.String arg0)
		{
			setCursorName_mid95.CallVoid(this, arg0);
		}

		public void setPoolable(bool arg0)
		{
			setPoolable_mid96.CallVoid(this, arg0);
		}

		public global::java.lang.Object unwrap(global::java.lang.Class arg0)
		{
			// The wrapper is a plain java.lang.Object whatever class arg0 names, so no typed
			// wrapper is produced here.
			var __result = new global::java.lang.Object(unwrap_mid97.CallObject(this, arg0));
			return __result;
		}

		public bool isWrapperFor(global::java.lang.Class arg0)
		{
			// Returns the Java boolean from isWrapperFor for the class given in arg0.
			var __result = isWrapperFor_mid98.CallBoolean(this, arg0);
			return __result;
		}
	}
}
