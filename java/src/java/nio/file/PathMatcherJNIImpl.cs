/*
 * Wraps a Java object that implements the PathMatcher interface so it can be used through the C#
 * PathMatcher interface.
 */
using System;
using System.IO;
using Caffeine.Jni;

namespace java.nio.file
{
	public sealed class PathMatcherJNIImpl : java.lang.Object, PathMatcher
	{
		private static readonly JClass clazz;
		private static readonly JMethod matches_mid0;
	
		static PathMatcherJNIImpl()
		{
			clazz = JClass.ForName("java/nio/file/PathMatcher");
			matches_mid0 = clazz.GetMethod("matches", "(Ljava/nio/file/Path;)Z");
		}
		
		/// <summary>
		/// The only constructor wraps an existing Java reference, because an interface cannot be
		/// created directly.
		/// </summary>
		public PathMatcherJNIImpl(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public bool matches(Path arg0)
		{
			bool _result = matches_mid0.CallBoolean(this, arg0);
			return _result;
		}
	}
}
