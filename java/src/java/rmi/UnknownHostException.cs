/*
 * Exposes the Java unknown-host exception in the same way as the other exception wrappers here.
 * The static constructor resolves the class and its two constructors, message only and message
 * plus cause, once.
 */
using Caffeine.Jni;
using System;

namespace java.rmi {
	public class UnknownHostException : RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static UnknownHostException() {
			clazz = JClass.ForName("java/rmi/UnknownHostException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
		}
		public UnknownHostException(java.lang.String arg0) : base(ctor0, arg0) {}
		/// <summary>
		/// The cause is passed as a Java exception, matching the descriptor resolved as ctor1.
		/// </summary>
		public UnknownHostException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1) {}
		protected UnknownHostException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public UnknownHostException(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }
	}
}
