/*
 * Binds the Java class java.rmi.MarshalException through JNI. The static constructor looks up the
 * Java class and two constructor handles once. Each public constructor either builds a new Java
 * object from one of those handles or wraps an existing one.
 */
using System;
using Caffeine.Jni;
namespace java.rmi {
	public class MarshalException : RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		static MarshalException() {
			clazz = JClass.ForName("java/rmi/MarshalException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			// The descriptor takes (String, Exception) and returns void. It must match the Java
			// constructor exactly for the lookup to find it.
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
		} // MarshalException()
		public MarshalException(java.lang.String arg0) : base(ctor0, arg0)  {
		}
		public MarshalException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1)  {
		}
		protected MarshalException(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public MarshalException(JObject other) : base(other)  {
		}
		/// <summary>
		/// Hides the base class's property, so callers get this type's own Java class.
		/// </summary>
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
	} // java.rmi.MarshalException
}
