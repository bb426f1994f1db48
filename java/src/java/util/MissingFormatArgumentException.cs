/*
 * Wraps the Java exception of the same name so C# code can create one and read its format
 * specifier and message. The static constructor resolves the class and its three handles once, and
 * every call reuses them.
 */
namespace java.util
{
	using System;
	public class MissingFormatArgumentException : global::java.util.IllegalFormatException
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getFormatSpecifier_mid0;
		private static readonly global::Caffeine.Jni.JMethod getMessage_mid1;
		static MissingFormatArgumentException()
		{
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/MissingFormatArgumentException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			getFormatSpecifier_mid0 = clazz.GetMethod("getFormatSpecifier", "()Ljava/lang/String;");
			getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
		}
		/// <summary>
		/// Creates a new Java instance through the one-String constructor handle, with arg0 as its
		/// only argument.
		/// </summary>
		public MissingFormatArgumentException(global::java.lang.String arg0) : base(ctor0, arg0)
		{
		}
		protected MissingFormatArgumentException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		/// <summary>
		/// Wraps an existing Java exception object instead of creating a new one.
		/// </summary>
		public MissingFormatArgumentException(global::Caffeine.Jni.JObject other) : base(other)
		{
		}
		public static new global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		public virtual global::java.lang.String getFormatSpecifier()
		{
			global::Caffeine.Jni.JMethod _jm = getFormatSpecifier_mid0;
			global::java.lang.String _ret = new global::java.lang.String(_jm.CallObject(this));
			return _ret;
		}
		/// <summary>
		/// Calls the Java getMessage through its cached handle and wraps the returned reference in
		/// a new java.lang.String.
		/// </summary>
		public override global::java.lang.String getMessage()
		{
			global::Caffeine.Jni.JMethod _jm = getMessage_mid1;
			global::java.lang.String _ret = new global::java.lang.String(_jm.CallObject(this));
			return _ret;
		}
	}
}
