/*
 * Binds the abstract java.rmi.server.RemoteServer through JNI. It offers no public way to create a
 * new Java object, only to wrap an existing one or to chain from a subclass. Its three members are
 * static Java methods, resolved once and called without an instance.
 */
using System;
using Caffeine.Jni;
namespace java.rmi.server {
	public abstract class RemoteServer : RemoteObject {
		private static readonly JClass clazz;
		private static readonly JMethod getClientHost_mid0;
		private static readonly JMethod getLog_mid1;
		private static readonly JMethod setLog_mid2;
		static RemoteServer() {
			clazz = JClass.ForName("java/rmi/server/RemoteServer");
			// Resolved with GetStaticMethod because these are class methods, not instance methods.
			getClientHost_mid0 = clazz.GetStaticMethod("getClientHost", "()Ljava/lang/String;");
			getLog_mid1 = clazz.GetStaticMethod("getLog", "()Ljava/io/PrintStream;");
			setLog_mid2 = clazz.GetStaticMethod("setLog", "(Ljava/io/OutputStream;)V");
		} // RemoteServer()
		protected RemoteServer(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public RemoteServer(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Passes null as the target because the Java method is static. The returned reference is
		/// wrapped as a .NET java.lang.String.
		/// </summary>
		public static java.lang.String getClientHost() {
				java.lang.String rval = new java.lang.String(getClientHost_mid0.CallObject(null));
				return rval;
		}
		/// <summary>
		/// The result is wrapped as a PrintStream.
		/// </summary>
		public static java.io.PrintStream getLog() {
				java.io.PrintStream rval = new java.io.PrintStream(getLog_mid1.CallObject(null));
				return rval;
		}
		public static void setLog(java.io.OutputStream arg0) {
			setLog_mid2.CallVoid(arg0);
		}
	} // java.rmi.server.RemoteServer
}
