/*
 * Wraps Java's IllegalThreadStateException: the static constructor resolves the Java class and its
 * two constructors once, and each C# constructor passes one of them, with its arguments, to the
 * base wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.lang {
	public class IllegalThreadStateException : IllegalArgumentException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		
		static IllegalThreadStateException () {
			clazz = JClass.ForName ("java/lang/IllegalThreadStateException");
			ctor0 = clazz.GetConstructor ("()V");
			// "(Ljava/lang/String;)V" is the JNI signature of the constructor that takes one
			// message string.
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		}
		
		public IllegalThreadStateException () : base (ctor0) {}
		
		public IllegalThreadStateException (String arg0) : base (ctor1, arg0) {}
		
		protected IllegalThreadStateException (JConstructor ctr, params object [] args) : base (ctr, args) {}

		public IllegalThreadStateException (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }
	}
}
