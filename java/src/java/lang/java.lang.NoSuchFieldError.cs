/*
 * Creates or wraps a Java NoSuchFieldError. Each public constructor passes its argument array to
 * the base constructor, together with the Java constructor whose signature matches those
 * arguments.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
	public class NoSuchFieldError : IncompatibleClassChangeError
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/NoSuchFieldError");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		public NoSuchFieldError() : base (ctor0, new object[]{}) {}
		public NoSuchFieldError(String arg0) : base (ctor1, new object[]{arg0}) {}
		protected NoSuchFieldError(JConstructor ctr, params object[] args) : base(ctr, args) {}
		/// <summary>
		/// Takes an existing Java reference instead of selecting a Java constructor.
		/// </summary>
		public NoSuchFieldError(Caffeine.Jni.JObject other) : base(other) {}
	}
}
