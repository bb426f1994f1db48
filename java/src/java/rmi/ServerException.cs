/*
 * Mirrors the Java server exception for .NET. Both Java constructors need a message string, so
 * there is no parameterless C# constructor, and the static lookups run once before any instance is
 * made.
 */
using Caffeine.Jni;
using System;

namespace java.rmi {
	public class ServerException : RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static ServerException() {
			clazz = JClass.ForName("java/rmi/ServerException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
		}
		public ServerException(java.lang.String arg0) : base(ctor0, arg0) {}
		public ServerException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1) {}
		protected ServerException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		/// <summary>
		/// Wraps a Java object that already exists instead of creating a new one.
		/// </summary>
		public ServerException(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }
	}
}
