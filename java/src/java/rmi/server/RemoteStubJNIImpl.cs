/*
 * Wraps an existing Java RemoteStub reference; the class handle is looked up, but no method
 * handles are.
 */
using Caffeine.Jni;

namespace java.rmi.server
{
	public sealed class RemoteStubJNIImpl : RemoteStub
	{
		private static readonly JClass clazz;
		
		static RemoteStubJNIImpl()
		{
			clazz = JClass.ForName("java/rmi/server/RemoteStub");
		}
	
		public RemoteStubJNIImpl(JObject other) : base(other)
		{
		}		
	}
}
