/*
 * Wraps the Java AccessMode enum. The static constructor resolves the class and its static values
 * and valueOf methods once, and each C# method forwards to the matching Java method and wraps what
 * comes back.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public sealed class AccessMode : java.lang.Enum
	{
		private static readonly JClass clazz;
		private static readonly JMethod values_mid0;
		private static readonly JMethod valueOf_mid1;
		/// <summary>
		/// Runs once, before the type is first used. If the class or either method lookup fails,
		/// the exception surfaces as a TypeInitializationException and the type stays unusable.
		/// </summary>
		static AccessMode()
		{
			clazz = JClass.ForName("java/nio/file/AccessMode");
			values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/AccessMode;");
			valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/AccessMode;");
		}

		protected AccessMode(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public AccessMode(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// Calls Java values with a null target and no arguments, then reads the elements of the
		/// returned Java array. The cast succeeds only if Elements yields an array whose runtime
		/// type is AccessMode[].
		/// </summary>
		public static java.nio.file.AccessMode[] values()
		{
			return (java.nio.file.AccessMode[]) new JObjectArray(
				#pragma warning disable
				values_mid0.CallObject(null, new object[0])
				#pragma warning restore
			).Elements;
		}

		/// <summary>
		/// Looks up a constant by its Java name and wraps the returned reference in a new
		/// AccessMode.
		/// </summary>
		public static java.nio.file.AccessMode valueOf(java.lang.String arg0)
		{
			return new java.nio.file.AccessMode(
				#pragma warning disable
				valueOf_mid1.CallObject(null, arg0)
				#pragma warning restore
			);
		}
	}
}
