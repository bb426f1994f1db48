/*
 * Proxies a Java sync-failure exception through JNI: the static constructor resolves the class and
 * its one-string constructor, which the public string constructor passes to the IOException base.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace java.io
{
	public class SyncFailedException : java.io.IOException
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;

		static SyncFailedException()
		{
			clazz = JClass.ForName("java/io/SyncFailedException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}


		public SyncFailedException (java.lang.String arg0) : base(ctor0, arg0) {}

		protected SyncFailedException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		/// <summary>
		/// Wraps an existing Java reference instead of creating a new Java object.
		/// </summary>
		public SyncFailedException(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }
	}
}
