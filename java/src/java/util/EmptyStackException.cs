/*
 * Mirrors java.util.EmptyStackException for C#: the static constructor resolves the Java class and
 * its no-argument constructor, which the public constructor then uses to create a new Java
 * exception object.
 */
using Caffeine.Jni;

namespace java.util {
	public class EmptyStackException : java.lang.RuntimeException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		static EmptyStackException() {
			clazz = JClass.ForName("java/util/EmptyStackException");
			ctor0 = clazz.GetConstructor("()V");
		}
		public EmptyStackException() : base(ctor0) {}

		protected EmptyStackException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public EmptyStackException(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
	}
}
