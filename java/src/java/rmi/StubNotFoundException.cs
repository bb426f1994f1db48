/*
 * Binds java.rmi.StubNotFoundException through JNI. Its two constructor handles are looked up
 * once, and each .NET constructor forwards the matching handle and arguments to the
 * RemoteException base.
 */
using System;
using Caffeine.Jni;
namespace java.rmi {
	public class StubNotFoundException : RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		static StubNotFoundException() {
			clazz = JClass.ForName("java/rmi/StubNotFoundException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
		} // StubNotFoundException()
		public StubNotFoundException(java.lang.String arg0) : base(ctor0, arg0)  {
		}
		public StubNotFoundException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1)  {
		}
		protected StubNotFoundException(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public StubNotFoundException(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
	} // java.rmi.StubNotFoundException
}
