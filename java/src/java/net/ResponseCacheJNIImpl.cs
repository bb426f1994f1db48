/*
 * Implements ResponseCache by forwarding get and put to an existing Java ResponseCache reference.
 * It uses its own handles resolved on java/net/ResponseCache, and results come back wrapped in
 * CacheResponseJNIImpl or CacheRequestJNIImpl.
 */
using global::System;
using Caffeine.Jni;

namespace java.net {
	public sealed class ResponseCacheJNIImpl : ResponseCache
	{
		private static readonly JClass clazz;
		private static readonly JMethod get_mid0;
		private static readonly JMethod put_mid1;
		
		static ResponseCacheJNIImpl()
		{
			// Resolved on the base Java class, so the same handles serve whatever concrete cache
			// object getDefault wrapped.
			clazz = JClass.ForName("java/net/ResponseCache");
			get_mid0 = clazz.GetMethod("get", "(Ljava/net/URI;Ljava/lang/String;Ljava/util/Map;)Ljava/net/CacheResponse;");
			put_mid1 = clazz.GetMethod("put", "(Ljava/net/URI;Ljava/net/URLConnection;)Ljava/net/CacheRequest;");
		}

		public ResponseCacheJNIImpl(JObject other) : base(other)
		{
		}

		
		public override CacheResponse get(URI arg0, java.lang.String arg1, java.util.Map arg2)
		{
			// When Java returns no response, C# null is returned so callers can detect the miss.
			var obj = get_mid0.CallObject(this, arg0, arg1, arg2);
			if (obj == null)
				return null;
			var ret = new CacheResponseJNIImpl(obj);
			return ret;
		}

		public override CacheRequest put(URI arg0, URLConnection arg1)
		{
			// The Java CacheRequest reference is wrapped in CacheRequestJNIImpl without a null
			// check, unlike get.
			var ret = new CacheRequestJNIImpl(put_mid1.CallObject(this, arg0, arg1));
			return ret;
		}
	}
}
