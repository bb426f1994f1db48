/*
 * Wraps Java's NegativeArraySizeException: the static constructor resolves the class and its two
 * constructors once, and each C# constructor passes one of them to the base wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.lang {
	public class NegativeArraySizeException : RuntimeException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		
		static NegativeArraySizeException () {
			clazz = JClass.ForName ("java/lang/NegativeArraySizeException");
			ctor0 = clazz.GetConstructor ("()V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		}
		
		/// <summary>
		/// Uses ctor0, the no-argument "()V" constructor, so no message string is passed.
		/// </summary>
		public NegativeArraySizeException () : base (ctor0) {}
		
		public NegativeArraySizeException (String arg0) : base (ctor1, arg0) {}
		
		protected NegativeArraySizeException (JConstructor ctr, params object [] args) : base (ctr, args) {}

		/// <summary>
		/// Passes an existing JObject to the base instead of calling a Java constructor.
		/// </summary>
		public NegativeArraySizeException (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }
	}
}
