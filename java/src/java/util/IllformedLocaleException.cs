/*
 * Exposes the JVM's java.util.IllformedLocaleException to C# code. The static constructor resolves
 * the Java class once and caches handles to three Java constructors and to getErrorIndex. Each C#
 * constructor or method then forwards its arguments through one of those cached handles.
 */
using System;
using Caffeine.Jni;
using Caffeine.Exceptions;

namespace java.util
{
	public unsafe class IllformedLocaleException: java.lang.RuntimeException
	{
		private static readonly JClass clazz;


		static IllformedLocaleException()
		{
			clazz = JClass.ForName("java/util/IllformedLocaleException");
			// The descriptor (Ljava/lang/String;I)V selects the Java constructor that takes a
			// String and an int and returns void, and ctor0 backs the two-argument C# constructor.
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor2 = clazz.GetConstructor("()V");
			getErrorIndex_mid0 = clazz.GetMethod("getErrorIndex", "()I");
		}

		protected IllformedLocaleException(JConstructor ctr, params object[] args): base(ctr, args) {}

		public IllformedLocaleException(JObject other): base(other) {}

		private static readonly JConstructor ctor0;

		public IllformedLocaleException(java.lang.String arg0, int arg1): base(ctor0, arg0, arg1) {}


		private static readonly JConstructor ctor1;

		public IllformedLocaleException(java.lang.String arg0): base(ctor1, arg0) {}


		private static readonly JConstructor ctor2;

		public IllformedLocaleException(): base(ctor2) {}


		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}


		private static readonly JMethod getErrorIndex_mid0;

		public virtual int getErrorIndex() {
			return getErrorIndex_mid0.CallInt(this);
		}
	}
}
