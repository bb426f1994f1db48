/*
 * Concrete wrapper for the abstract RemoteServer binding. It only wraps an existing Java object.
 * Its static constructor resolves the abstract Java class itself.
 */
using Caffeine.Jni;
namespace java.rmi.server {
	sealed public class RemoteServerJNIImpl : RemoteServer {
		private static readonly JClass clazz;
		static RemoteServerJNIImpl() {
			clazz = JClass.ForName("java/rmi/server/RemoteServer");
		} // RemoteServerJNIImpl()
		public RemoteServerJNIImpl(JObject other) : base(other)  {
		}
	} // java.rmi.server.RemoteServerJNIImpl
}
