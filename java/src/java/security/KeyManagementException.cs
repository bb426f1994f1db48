/*
 * Wraps the Java key-management exception with all four of its constructors, each resolved once by
 * descriptor in the static constructor. The ctor numbers follow lookup order, not argument count:
 * ctor0 takes only a cause, and ctor3 takes nothing.
 */
using Caffeine.Jni;
using System;

namespace java.security {
	public class KeyManagementException : KeyException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JConstructor ctor2;
		private static readonly JConstructor ctor3;

		static KeyManagementException() {
			clazz = JClass.ForName("java/security/KeyManagementException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor("()V");
		}
		public KeyManagementException(java.lang.Throwable arg0) : base(ctor0, arg0) {}
		/// <summary>
		/// Message comes first and cause second, as the descriptor for ctor1 requires.
		/// </summary>
		public KeyManagementException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1) {}
		public KeyManagementException(java.lang.String arg0) : base(ctor2, arg0) {}
		public KeyManagementException() : base(ctor3) {}
		/// <summary>
		/// Lets subclasses supply their own resolved constructor and arguments.
		/// </summary>
		protected KeyManagementException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public KeyManagementException(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }
	}
}
