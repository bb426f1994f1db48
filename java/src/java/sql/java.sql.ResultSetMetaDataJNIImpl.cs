/*
 * Exposes a Java JDBC result-set metadata object to C# by forwarding each call through JNI to the
 * Java object this wrapper holds. The static constructor resolves the Java interface once and
 * caches one method handle per forwarded method, looked up by name and JNI type signature. Each
 * instance method then invokes its cached handle on this object, passing the column index or class
 * unchanged. Object results come back as fresh C# wrappers.
 */
using System;

namespace java.sql
{
    public sealed class ResultSetMetaDataJNIImpl : java.lang.Object, java.sql.ResultSetMetaData, java.sql.Wrapper
    {
    	/// <summary>
    	/// Handle to the Java interface java/sql/ResultSetMetaData. Every method handle below is
    	/// looked up from it, so it must be resolved before any of them.
    	/// </summary>
    	private static readonly Caffeine.Jni.JClass clazz;

    	/// <summary>
    	/// Mirror the JDBC nullability constants 0, 1 and 2, so callers can compare the int from
    	/// isNullable against them without crossing into Java.
    	/// </summary>
    	public static readonly int columnNoNulls;

    	public static readonly int columnNullable;

    	public static readonly int columnNullableUnknown;

    	/// <summary>
    	/// Cached JNI method handles, one per forwarded method. Each is resolved once in the static
    	/// constructor and shared by all instances.
    	/// </summary>
    	private static readonly Caffeine.Jni.JMethod isReadOnly_mid0;

    	private static readonly Caffeine.Jni.JMethod isWritable_mid1;

    	private static readonly Caffeine.Jni.JMethod getPrecision_mid2;

    	private static readonly Caffeine.Jni.JMethod getColumnCount_mid3;

    	private static readonly Caffeine.Jni.JMethod getColumnName_mid4;

    	private static readonly Caffeine.Jni.JMethod isSigned_mid5;

    	private static readonly Caffeine.Jni.JMethod getScale_mid6;

    	private static readonly Caffeine.Jni.JMethod isNullable_mid7;

    	private static readonly Caffeine.Jni.JMethod isCaseSensitive_mid8;

    	private static readonly Caffeine.Jni.JMethod getCatalogName_mid9;

    	private static readonly Caffeine.Jni.JMethod getColumnDisplaySize_mid10;

    	private static readonly Caffeine.Jni.JMethod getColumnLabel_mid11;

    	private static readonly Caffeine.Jni.JMethod getColumnType_mid12;

    	private static readonly Caffeine.Jni.JMethod getColumnTypeName_mid13;

    	private static readonly Caffeine.Jni.JMethod getSchemaName_mid14;

    	private static readonly Caffeine.Jni.JMethod getTableName_mid15;

    	private static readonly Caffeine.Jni.JMethod isAutoIncrement_mid16;

    	private static readonly Caffeine.Jni.JMethod isCurrency_mid17;

    	private static readonly Caffeine.Jni.JMethod isSearchable_mid18;

    	private static readonly Caffeine.Jni.JMethod getColumnClassName_mid19;

    	private static readonly Caffeine.Jni.JMethod isDefinitelyWritable_mid20;

    	private static readonly Caffeine.Jni.JMethod unwrap_mid21;

    	private static readonly Caffeine.Jni.JMethod isWrapperFor_mid22;

    	/// <summary>
    	/// Runs once before first use of the type. It assigns the constants, then the class, then
    	/// every method handle, since each GetMethod call reads clazz.
    	/// </summary>
    	static ResultSetMetaDataJNIImpl() {
    		columnNoNulls = 0;
    		columnNullable = 1;
    		columnNullableUnknown = 2;
    		clazz = Caffeine.Jni.JClass.ForName("java/sql/ResultSetMetaData");
    		// A JNI signature lists the parameter types in parentheses, then the return type.
    		// "(I)Z" is an int column index returning a boolean, and "(I)I" returns an int.
    		isReadOnly_mid0 = clazz.GetMethod("isReadOnly", "(I)Z");
    		isWritable_mid1 = clazz.GetMethod("isWritable", "(I)Z");
    		getPrecision_mid2 = clazz.GetMethod("getPrecision", "(I)I");
    		getColumnCount_mid3 = clazz.GetMethod("getColumnCount", "()I");
    		getColumnName_mid4 = clazz.GetMethod("getColumnName", "(I)Ljava/lang/String;");
    		isSigned_mid5 = clazz.GetMethod("isSigned", "(I)Z");
    		getScale_mid6 = clazz.GetMethod("getScale", "(I)I");
    		isNullable_mid7 = clazz.GetMethod("isNullable", "(I)I");
    		isCaseSensitive_mid8 = clazz.GetMethod("isCaseSensitive", "(I)Z");
    		getCatalogName_mid9 = clazz.GetMethod("getCatalogName", "(I)Ljava/lang/String;");
    		getColumnDisplaySize_mid10 = clazz.GetMethod("getColumnDisplaySize", "(I)I");
    		getColumnLabel_mid11 = clazz.GetMethod("getColumnLabel", "(I)Ljava/lang/String;");
    		getColumnType_mid12 = clazz.GetMethod("getColumnType", "(I)I");
    		getColumnTypeName_mid13 = clazz.GetMethod("getColumnTypeName", "(I)Ljava/lang/String;");
    		getSchemaName_mid14 = clazz.GetMethod("getSchemaName", "(I)Ljava/lang/String;");
    		getTableName_mid15 = clazz.GetMethod("getTableName", "(I)Ljava/lang/String;");
    		isAutoIncrement_mid16 = clazz.GetMethod("isAutoIncrement", "(I)Z");
    		isCurrency_mid17 = clazz.GetMethod("isCurrency", "(I)Z");
    		isSearchable_mid18 = clazz.GetMethod("isSearchable", "(I)Z");
    		getColumnClassName_mid19 = clazz.GetMethod("getColumnClassName", "(I)Ljava/lang/String;");
    		isDefinitelyWritable_mid20 = clazz.GetMethod("isDefinitelyWritable", "(I)Z");
    		// Takes a java.lang.Class and returns a plain java.lang.Object, matching the erased
    		// generic form of the Java method.
    		unwrap_mid21 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
    		isWrapperFor_mid22 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
    	}

    	/// <summary>
    	/// Exposes the resolved Java interface so other code can use it without resolving it again.
    	/// </summary>
    	public static Caffeine.Jni.JClass JClass { get { return clazz; } }

    	/// <summary>
    	/// Wraps an existing Java object reference. The reference is handed to the base class,
    	/// which the Call methods receive as this.
    	/// </summary>
    	public ResultSetMetaDataJNIImpl(Caffeine.Jni.JObject other) : base(other) { }

    	/// <summary>
    	/// arg0 is passed straight to Java without a range check. Under JDBC, column indices start
    	/// at 1, so the first column is 1.
    	/// </summary>
    	public bool isReadOnly(int arg0) {
    		bool returnValue = isReadOnly_mid0.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public bool isWritable(int arg0) {
    		bool returnValue = isWritable_mid1.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public int getPrecision(int arg0) {
    		int returnValue = getPrecision_mid2.CallInt(this, arg0);
    		return returnValue;
    	}

    	/// <summary>
    	/// The only forwarded call with no argument, matching the "()I" signature. Valid column
    	/// indices run from 1 to this count.
    	/// </summary>
    	public int getColumnCount() {
    		int returnValue = getColumnCount_mid3.CallInt(this);
    		return returnValue;
    	}

    	/// <summary>
    	/// Wraps the returned Java string reference in a new C# java.lang.String. Every
    	/// string-returning method below follows this pattern.
    	/// </summary>
    	public java.lang.String getColumnName(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getColumnName_mid4.CallObject(this, arg0));
    		return returnValue;
    	}

    	public bool isSigned(int arg0) {
    		bool returnValue = isSigned_mid5.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public int getScale(int arg0) {
    		int returnValue = getScale_mid6.CallInt(this, arg0);
    		return returnValue;
    	}

    	/// <summary>
    	/// Returns an int rather than a bool. The value is meant to be compared with columnNoNulls,
    	/// columnNullable or columnNullableUnknown.
    	/// </summary>
    	public int isNullable(int arg0) {
    		int returnValue = isNullable_mid7.CallInt(this, arg0);
    		return returnValue;
    	}

    	public bool isCaseSensitive(int arg0) {
    		bool returnValue = isCaseSensitive_mid8.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public java.lang.String getCatalogName(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getCatalogName_mid9.CallObject(this, arg0));
    		return returnValue;
    	}

    	public int getColumnDisplaySize(int arg0) {
    		int returnValue = getColumnDisplaySize_mid10.CallInt(this, arg0);
    		return returnValue;
    	}

    	public java.lang.String getColumnLabel(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getColumnLabel_mid11.CallObject(this, arg0));
    		return returnValue;
    	}

    	/// <summary>
    	/// Returns a JDBC type code as a raw int, which is not mapped to any C# type here.
    	/// </summary>
    	public int getColumnType(int arg0) {
    		int returnValue = getColumnType_mid12.CallInt(this, arg0);
    		return returnValue;
    	}

    	public java.lang.String getColumnTypeName(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getColumnTypeName_mid13.CallObject(this, arg0));
    		return returnValue;
    	}

    	public java.lang.String getSchemaName(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getSchemaName_mid14.CallObject(this, arg0));
    		return returnValue;
    	}

    	public java.lang.String getTableName(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getTableName_mid15.CallObject(this, arg0));
    		return returnValue;
    	}

    	public bool isAutoIncrement(int arg0) {
    		bool returnValue = isAutoIncrement_mid16.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public bool isCurrency(int arg0) {
    		bool returnValue = isCurrency_mid17.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public bool isSearchable(int arg0) {
    		bool returnValue = isSearchable_mid18.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	public java.lang.String getColumnClassName(int arg0) {
    		java.lang.String returnValue = new java.lang.String(getColumnClassName_mid19.CallObject(this, arg0));
    		return returnValue;
    	}

    	public bool isDefinitelyWritable(int arg0) {
    		bool returnValue = isDefinitelyWritable_mid20.CallBoolean(this, arg0);
    		return returnValue;
    	}

    	/// <summary>
    	/// The result is wrapped as a plain java.lang.Object whatever class was requested. Callers
    	/// need their own wrapper to use it as that type.
    	/// </summary>
    	public java.lang.Object unwrap(java.lang.Class arg0) {
    		java.lang.Object returnValue = new java.lang.Object(unwrap_mid21.CallObject(this, arg0));
    		return returnValue;
    	}

    	/// <summary>
    	/// Forwards the class handle to Java, which reports whether unwrap can supply that type.
    	/// </summary>
    	public bool isWrapperFor(java.lang.Class arg0) {
    		bool returnValue = isWrapperFor_mid22.CallBoolean(this, arg0);
    		return returnValue;
    	}
    }
}
