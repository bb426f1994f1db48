/*
 * Wraps Java's NoSuchFieldException: the class and its no-argument and String constructors are
 * resolved once, and each C# constructor passes one of them to the base wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.lang {
	public class NoSuchFieldException : ReflectiveOperationException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		
		static NoSuchFieldException () {
			clazz = JClass.ForName ("java/lang/NoSuchFieldException");
			ctor0 = clazz.GetConstructor ("()V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		}
		
		public NoSuchFieldException () : base (ctor0) {}
		
		public NoSuchFieldException (String arg0) : base (ctor1, arg0) {}
		
		/// <summary>
		/// Lets subclasses supply their own resolved constructor; params gathers the remaining
		/// arguments into an array.
		/// </summary>
		protected NoSuchFieldException (JConstructor ctr, params object [] args) : base (ctr, args) {}

		public NoSuchFieldException (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }
	}
}
