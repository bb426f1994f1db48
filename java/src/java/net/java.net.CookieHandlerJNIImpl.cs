/*
 * Concrete wrapper for an existing Java CookieHandler, whose get and put calls are forwarded to
 * the Java object with the URI and map passed through unchanged.
 */
using Caffeine.Jni;
namespace java.net
{
	public sealed class CookieHandlerJNIImpl : CookieHandler
	{

		private static readonly JClass clazz = JClass.ForName("java/net/CookieHandler");
		private static readonly JMethod get_mid0 = clazz.GetMethod("get", "(Ljava/net/URI;Ljava/util/Map;)Ljava/util/Map;");
		private static readonly JMethod put_mid1 = clazz.GetMethod("put", "(Ljava/net/URI;Ljava/util/Map;)V");
		public CookieHandlerJNIImpl(JObject other) : base(other)
		{
		}
		public override java.util.Map get(URI arg0, java.util.Map arg1)
		{
			// The Java map result is wrapped in MapJNIImpl and returned as java.util.Map.
			java.util.MapJNIImpl temp = new java.util.MapJNIImpl(get_mid0.CallObject(this,arg0,arg1));
			return temp;
		}
		public override void put(URI arg0, java.util.Map arg1)
		{
			put_mid1.CallVoid(this,arg0,arg1);
		}
	}
}
