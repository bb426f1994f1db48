/*
 * Binds java.rmi.activation.ActivateFailedException through JNI. The static constructor caches the
 * class and two constructors, and .NET construction forwards one of them to RemoteException.
 */
using System;
using Caffeine.Jni;
namespace java.rmi.activation {
	public class ActivateFailedException : RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		static ActivateFailedException() {
			clazz = JClass.ForName("java/rmi/activation/ActivateFailedException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
		} // ActivateFailedException()
		public ActivateFailedException(java.lang.String arg0) : base(ctor0, arg0)  {
		}
		public ActivateFailedException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1)  {
		}
		/// <summary>
		/// Subclasses pass their own cached constructor handle and argument list through this
		/// constructor. This lets a derived binding create an object of its own Java class.
		/// </summary>
		protected ActivateFailedException(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public ActivateFailedException(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
	} // java.rmi.activation.ActivateFailedException
}
