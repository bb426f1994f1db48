/*
 * Binds java.rmi.server.UnicastRemoteObject through JNI. It exposes clone plus static export and
 * unexport calls. The static constructor resolves three exportObject overloads that differ only in
 * their descriptors: one with a port, one with a port and two socket factories, and one with only
 * the object. Static calls pass a null target, and each result reference is wrapped in the .NET
 * type matching its Java return type.
 */
using System;
using Caffeine.Jni;
namespace java.rmi.server {
	public class UnicastRemoteObject : RemoteServer {
		private static readonly JClass clazz;
		private static readonly JMethod clone_mid0;
		private static readonly JMethod unexportObject_mid1;
		private static readonly JMethod exportObject_mid2;
		private static readonly JMethod exportObject_mid3;
		private static readonly JMethod exportObject_mid4;
		static UnicastRemoteObject() {
			clazz = JClass.ForName("java/rmi/server/UnicastRemoteObject");
			clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
			// Z is a Java boolean, both for the second argument and for the result.
			unexportObject_mid1 = clazz.GetStaticMethod("unexportObject", "(Ljava/rmi/Remote;Z)Z");
			// The exportObject overloads share one name, so each is told apart only by its
			// descriptor.
			exportObject_mid2 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;I)Ljava/rmi/Remote;");
			exportObject_mid3 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;ILjava/rmi/server/RMIClientSocketFactory;Ljava/rmi/server/RMIServerSocketFactory;)Ljava/rmi/Remote;");
			exportObject_mid4 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;)Ljava/rmi/server/RemoteStub;");
		} // UnicastRemoteObject()
		protected UnicastRemoteObject(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public UnicastRemoteObject(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// The result is wrapped as a plain java.lang.Object. It must be wrapped again to be used
		/// as this type.
		/// </summary>
		public virtual java.lang.Object clone() {
				java.lang.Object rval = new java.lang.Object(clone_mid0.CallObject(this));
				return rval;
		}
		public static bool unexportObject(Remote arg0, bool arg1) {
			bool rval = unexportObject_mid1.CallBoolean(null, arg0, arg1);
			return rval;
		}
		/// <summary>
		/// The int is passed to Java as the port argument. Remote is an interface, so the result is
		/// wrapped in RemoteJNIImpl.
		/// </summary>
		public static Remote exportObject(Remote arg0, int arg1) {
				var rval = new RemoteJNIImpl(exportObject_mid2.CallObject(null, arg0, arg1));
				return rval;
		}
		public static Remote exportObject(Remote arg0, int arg1, RMIClientSocketFactory arg2, RMIServerSocketFactory arg3) {
				var rval = new RemoteJNIImpl(exportObject_mid3.CallObject(null, arg0, arg1, arg2, arg3));
				return rval;
		}
		/// <summary>
		/// This overload's Java return type is RemoteStub, so the result is wrapped in
		/// RemoteStubJNIImpl rather than RemoteJNIImpl.
		/// </summary>
		public static RemoteStub exportObject(Remote arg0) {
				var rval = new RemoteStubJNIImpl(exportObject_mid4.CallObject(null, arg0));
				return rval;
		}
	} // java.rmi.server.UnicastRemoteObject
}
