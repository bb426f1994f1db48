/*
 * Concrete wrapper for an existing Java CacheRequest. It forwards abort and getBody to the Java
 * object through handles resolved once from the CacheRequest class.
 */
using Caffeine.Jni;
namespace java.net
{
	public sealed class CacheRequestJNIImpl : CacheRequest
	{

		private static readonly JClass clazz = JClass.ForName("java/net/CacheRequest");
		private static readonly JMethod abort_mid0 = clazz.GetMethod("abort", "()V");
		private static readonly JMethod getBody_mid1 = clazz.GetMethod("getBody", "()Ljava/io/OutputStream;");
		public CacheRequestJNIImpl(JObject other) : base(other)
		{
		}
		public override void abort()
		{
			abort_mid0.CallVoid(this);
		}
		public override java.io.OutputStream getBody()
		{
			// The returned reference is wrapped in OutputStreamJNIImpl and handed back as
			// java.io.OutputStream.
			java.io.OutputStreamJNIImpl temp = new java.io.OutputStreamJNIImpl(getBody_mid1.CallObject(this));
			return temp;
		}
	}
}
