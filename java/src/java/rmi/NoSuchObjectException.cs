/*
 * Binds java.rmi.NoSuchObjectException through JNI, with a single message constructor resolved
 * once in the static constructor.
 */
using System;
using Caffeine.Jni;
namespace java.rmi {
	public class NoSuchObjectException : RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		static NoSuchObjectException() {
			clazz = JClass.ForName("java/rmi/NoSuchObjectException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
		} // NoSuchObjectException()
		public NoSuchObjectException(java.lang.String arg0) : base(ctor0, arg0)  {
		}
		protected NoSuchObjectException(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		/// <summary>
		/// Wraps a Java object that already exists instead of constructing a new one.
		/// </summary>
		public NoSuchObjectException(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
	} // java.rmi.NoSuchObjectException
}
