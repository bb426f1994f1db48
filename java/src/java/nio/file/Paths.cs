/*
 * Exposes the two static Java Paths.get overloads. The static constructor resolves each overload
 * by its descriptor, and each C# overload calls its own handle with a null target and wraps the
 * result in PathJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public sealed class Paths : java.lang.Object
	{
		private static readonly JClass clazz;
		private static readonly JMethod get_mid0;
		private static readonly JMethod get_mid1;
		static Paths()
		{
			clazz = JClass.ForName("java/nio/file/Paths");
			get_mid0 = clazz.GetStaticMethod("get", "(Ljava/lang/String;[Ljava/lang/String;)Ljava/nio/file/Path;");
			get_mid1 = clazz.GetStaticMethod("get", "(Ljava/net/URI;)Ljava/nio/file/Path;");
		}

		protected Paths(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public Paths(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// The first string plus an array of further name parts matches the Java varargs parameter,
		/// which the descriptor shows as a String array.
		/// </summary>
		public static java.nio.file.Path get(java.lang.String arg0, java.lang.String[] arg1)
		{
			return new java.nio.file.PathJNIImpl(
				#pragma warning disable
				get_mid0.CallObject(null, arg0, arg1)
				#pragma warning restore
			);
		}

		/// <summary>
		/// This overload uses the handle resolved by the URI descriptor, not the String one, so the
		/// two overloads never share a handle.
		/// </summary>
		public static java.nio.file.Path get(java.net.URI arg0)
		{
			return new java.nio.file.PathJNIImpl(
				#pragma warning disable
				get_mid1.CallObject(null, arg0)
				#pragma warning restore
			);
		}
	}
}
