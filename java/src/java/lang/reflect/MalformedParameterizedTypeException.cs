/*
 * Wraps Java's MalformedParameterizedTypeException; only the no-argument Java constructor is
 * resolved, so the one public constructor that creates a Java object takes no message.
 */
using Caffeine.Jni;

namespace java.lang.reflect {
	public class MalformedParameterizedTypeException : RuntimeException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		
		static MalformedParameterizedTypeException () {
			clazz = JClass.ForName ("java/lang/reflect/MalformedParameterizedTypeException");
			ctor0 = clazz.GetConstructor ("()V");
		}
		
		public MalformedParameterizedTypeException () : base (ctor0) {}
		
		protected MalformedParameterizedTypeException (JConstructor ctr, params object [] args) : base (ctr, args) {}

		/// <summary>
		/// Wraps an existing JObject instead of calling the Java constructor.
		/// </summary>
		public MalformedParameterizedTypeException (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }
	}
}
