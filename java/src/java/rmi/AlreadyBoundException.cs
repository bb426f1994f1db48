/*
 * Wraps the Java exception class for .NET callers. The static constructor resolves the class and
 * its two constructors once, and each C# constructor either builds a new Java object through one
 * of them or wraps an existing reference.
 */
using Caffeine.Jni;
using System;

namespace java.rmi {
	public class AlreadyBoundException : java.lang.Exception {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static AlreadyBoundException() {
			clazz = JClass.ForName("java/rmi/AlreadyBoundException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}
		public AlreadyBoundException() : base(ctor0) {}
		public AlreadyBoundException(java.lang.String arg0) : base(ctor1, arg0) {}
		protected AlreadyBoundException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public AlreadyBoundException(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }
	}
}
