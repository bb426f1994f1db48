/*
 * Mirrors java.util.concurrent.ExecutionException. Two constructors create a new Java exception,
 * one from a cause and one from a message and cause, and there are further constructors for
 * subclasses and for adopting an existing reference.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent {
	public class ExecutionException : java.lang.Exception {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		static ExecutionException() {
			clazz = JClass.ForName("java/util/concurrent/ExecutionException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
		}
		public ExecutionException(java.lang.Throwable arg0) : base(ctor0, arg0) {}
		/// <summary>
		/// Arguments reach the Java constructor in order, message first and cause second, matching
		/// the descriptor of ctor1.
		/// </summary>
		public ExecutionException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1) {}

		protected ExecutionException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ExecutionException(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
	}
}
