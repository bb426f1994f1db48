/*
 * Creates or wraps a Java UnsupportedOperationException through four Java constructors, told apart
 * by signature: a cause only, a message and a cause, a message only, or no arguments.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
	public class UnsupportedOperationException : RuntimeException
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/UnsupportedOperationException");
		/// <summary>
		/// Each ctorN handle is paired with the public constructor that takes the same arguments,
		/// so ctor0 goes with a cause and ctor1 with a message followed by a cause.
		/// </summary>
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
		private static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
		private static readonly JConstructor ctor3 = clazz.GetConstructor("()V");
		public UnsupportedOperationException(Throwable arg0) : base (ctor0, new object[]{arg0}) {}
		public UnsupportedOperationException(String arg0, Throwable arg1) : base (ctor1, new object[]{arg0,arg1}) {}
		public UnsupportedOperationException(String arg0) : base (ctor2, new object[]{arg0}) {}
		public UnsupportedOperationException() : base (ctor3, new object[]{}) {}
		protected UnsupportedOperationException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public UnsupportedOperationException(Caffeine.Jni.JObject other) : base(other) {}
	}
}
