/*
 * Exposes java.util.concurrent.TimeoutException to C#. The static constructor resolves the Java
 * class once, and the no-argument and message constructors are routed through the cached handles
 * ctor0 and ctor1.
 */
using System;
using Caffeine.Jni;
using Caffeine.Exceptions;

namespace java.util.concurrent
{
	public unsafe class TimeoutException: java.lang.Exception
	{
		private static readonly JClass clazz;


		static TimeoutException()
		{
			clazz = JClass.ForName("java/util/concurrent/TimeoutException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		protected TimeoutException(JConstructor ctr, params object[] args): base(ctr, args) {}

		/// <summary>
		/// Takes an existing JObject instead of invoking either cached Java constructor.
		/// </summary>
		public TimeoutException(JObject other): base(other) {}

		private static readonly JConstructor ctor0;

		public TimeoutException(): base(ctor0) {}


		private static readonly JConstructor ctor1;

		public TimeoutException(java.lang.String arg0): base(ctor1, arg0) {}


		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
	}
}
