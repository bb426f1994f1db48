/*
 * Mirrors java.util.UnknownFormatConversionException. The static constructor resolves the Java
 * class, its one-string constructor and two getters, and each C# member forwards to the matching
 * handle on the wrapped object.
 */
using System;
using Caffeine.Jni;

namespace java.util {
	public class UnknownFormatConversionException : IllegalFormatException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getConversion_mid0;
		private static readonly JMethod getMessage_mid1;
		static UnknownFormatConversionException() {
			clazz = JClass.ForName("java/util/UnknownFormatConversionException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			getConversion_mid0 = clazz.GetMethod("getConversion", "()Ljava/lang/String;");
			getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
		}
		/// <summary>
		/// Creates a new Java exception from the string through ctor0. The handle is already set
		/// because the static constructor runs before any instance constructor.
		/// </summary>
		public UnknownFormatConversionException(java.lang.String arg0) : base(ctor0, arg0) {}

		protected UnknownFormatConversionException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public UnknownFormatConversionException(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public virtual java.lang.String getConversion() {
			java.lang.String returnValue = new java.lang.String(getConversion_mid0.CallObject(this));
			return returnValue;
		}
		/// <summary>
		/// Overrides the inherited getMessage so the call goes through this class's own handle, and
		/// the result is wrapped as java.lang.String.
		/// </summary>
		public override java.lang.String getMessage() {
			java.lang.String returnValue = new java.lang.String(getMessage_mid1.CallObject(this));
			return returnValue;
		}
	}
}
