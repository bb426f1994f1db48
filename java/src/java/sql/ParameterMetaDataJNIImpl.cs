/*
 * Wraps any Java object implementing java.sql.ParameterMetaData. Methods are resolved on the
 * interface, so calls reach the driver's implementation. Most methods take a parameter index and
 * return an int code, a flag or a string straight from Java. The static fields hold the
 * interface's nullability and mode codes for comparing those ints.
 */
using System;
using Caffeine.Jni;
namespace java.sql {
	sealed public class ParameterMetaDataJNIImpl : java.lang.Object, ParameterMetaData, Wrapper  {
		private static readonly JClass clazz;
		/// <summary>
		/// These are the codes isNullable returns: 0 means no nulls, 1 means nullable and 2 means
		/// unknown.
		/// </summary>
		public static readonly int parameterNoNulls;
		public static readonly int parameterNullable;
		public static readonly int parameterNullableUnknown;
		/// <summary>
		/// These are the codes getParameterMode returns. Out is 4, so the four mode values are not
		/// consecutive.
		/// </summary>
		public static readonly int parameterModeUnknown;
		public static readonly int parameterModeIn;
		public static readonly int parameterModeInOut;
		public static readonly int parameterModeOut;
		private static readonly JMethod getPrecision_mid0;
		private static readonly JMethod isSigned_mid1;
		private static readonly JMethod getScale_mid2;
		private static readonly JMethod isNullable_mid3;
		private static readonly JMethod getParameterClassName_mid4;
		private static readonly JMethod getParameterCount_mid5;
		private static readonly JMethod getParameterMode_mid6;
		private static readonly JMethod getParameterType_mid7;
		private static readonly JMethod getParameterTypeName_mid8;
		private static readonly JMethod unwrap_mid9;
		private static readonly JMethod isWrapperFor_mid10;
		static ParameterMetaDataJNIImpl() {
			parameterNoNulls = 0;
			parameterNullable = 1;
			parameterNullableUnknown = 2;
			parameterModeUnknown = 0;
			parameterModeIn = 1;
			parameterModeInOut = 2;
			parameterModeOut = 4;
			// The lookup uses the interface class, so a call made through a handle runs whatever
			// class the wrapped object belongs to.
			clazz = JClass.ForName("java/sql/ParameterMetaData");
			getPrecision_mid0 = clazz.GetMethod("getPrecision", "(I)I");
			isSigned_mid1 = clazz.GetMethod("isSigned", "(I)Z");
			getScale_mid2 = clazz.GetMethod("getScale", "(I)I");
			isNullable_mid3 = clazz.GetMethod("isNullable", "(I)I");
			getParameterClassName_mid4 = clazz.GetMethod("getParameterClassName", "(I)Ljava/lang/String;");
			getParameterCount_mid5 = clazz.GetMethod("getParameterCount", "()I");
			getParameterMode_mid6 = clazz.GetMethod("getParameterMode", "(I)I");
			getParameterType_mid7 = clazz.GetMethod("getParameterType", "(I)I");
			getParameterTypeName_mid8 = clazz.GetMethod("getParameterTypeName", "(I)Ljava/lang/String;");
			unwrap_mid9 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
			isWrapperFor_mid10 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
		} // ParameterMetaDataJNIImpl()
		public ParameterMetaDataJNIImpl(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// The index is passed to Java unchanged. JDBC numbers parameters from 1, so 1 means the
		/// first placeholder.
		/// </summary>
		public int getPrecision(int arg0) {
			int rval = getPrecision_mid0.CallInt(this, arg0);
			return rval;
		}
		public bool isSigned(int arg0) {
			bool rval = isSigned_mid1.CallBoolean(this, arg0);
			return rval;
		}
		public int getScale(int arg0) {
			int rval = getScale_mid2.CallInt(this, arg0);
			return rval;
		}
		/// <summary>
		/// Returns one of the nullability codes above. For example, 1 means the parameter accepts
		/// nulls.
		/// </summary>
		public int isNullable(int arg0) {
			int rval = isNullable_mid3.CallInt(this, arg0);
			return rval;
		}
		public java.lang.String getParameterClassName(int arg0) {
			java.lang.String rval = new java.lang.String(getParameterClassName_mid4.CallObject(this, arg0));
			return rval;
		}
		/// <summary>
		/// Takes no index. Valid indices for the other methods run from 1 up to this count.
		/// </summary>
		public int getParameterCount() {
			int rval = getParameterCount_mid5.CallInt(this);
			return rval;
		}
		/// <summary>
		/// Compare the result with the mode fields. For example, 2 means the parameter is both
		/// input and output.
		/// </summary>
		public int getParameterMode(int arg0) {
			int rval = getParameterMode_mid6.CallInt(this, arg0);
			return rval;
		}
		/// <summary>
		/// Returns a java.sql.Types code as a plain int.
		/// </summary>
		public int getParameterType(int arg0) {
			int rval = getParameterType_mid7.CallInt(this, arg0);
			return rval;
		}
		public java.lang.String getParameterTypeName(int arg0) {
			java.lang.String rval = new java.lang.String(getParameterTypeName_mid8.CallObject(this, arg0));
			return rval;
		}
		/// <summary>
		/// The result is wrapped as a plain java.lang.Object, whatever class was requested.
		/// </summary>
		public java.lang.Object unwrap(java.lang.Class arg0) {
			java.lang.Object rval = new java.lang.Object(unwrap_mid9.CallObject(this, arg0));
			return rval;
		}
		/// <summary>
		/// Asks Java whether this object wraps or implements the given class, which tells callers
		/// whether unwrap with that class applies.
		/// </summary>
		public bool isWrapperFor(java.lang.Class arg0) {
			bool rval = isWrapperFor_mid10.CallBoolean(this, arg0);
			return rval;
		}
	} // java.sql.ParameterMetaDataJNIImpl
}
