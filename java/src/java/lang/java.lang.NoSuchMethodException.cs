/*
 * Creates or wraps a Java NoSuchMethodException, resolving its class and both constructors once,
 * when the wrapper type is first initialized.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
	public class NoSuchMethodException : ReflectiveOperationException
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/NoSuchMethodException");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		public NoSuchMethodException() : base (ctor0, new object[]{}) {}
		public NoSuchMethodException(String arg0) : base (ctor1, new object[]{arg0}) {}
		/// <summary>
		/// Lets a subclass supply its own Java constructor handle and arguments in place of the two
		/// resolved here.
		/// </summary>
		protected NoSuchMethodException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public NoSuchMethodException(Caffeine.Jni.JObject other) : base(other) {}
	}
}
