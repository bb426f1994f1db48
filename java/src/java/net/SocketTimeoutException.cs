/*
 * Wraps Java's SocketTimeoutException: the class and its two constructors are resolved once, and
 * each C# constructor passes one of them to the base wrapper.
 */
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.net {
	public class SocketTimeoutException : InterruptedIOException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		
		static SocketTimeoutException () {
			clazz = JClass.ForName ("java/net/SocketTimeoutException");
			// Here ctor0 is the String constructor and ctor1 the no-argument one, the reverse of
			// the other exception wrappers in this document.
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor ("()V");
		}
		
		public SocketTimeoutException (String arg0) : base (ctor0, arg0) {}
		
		public SocketTimeoutException () : base (ctor1) {}
		
		protected SocketTimeoutException (JConstructor ctr, params object [] args) : base (ctr, args) {}

		public SocketTimeoutException (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }
	}
}
