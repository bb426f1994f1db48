/*
 * Mirrors the abstract Java class java.net.ResponseCache. get and put stay abstract for C#
 * subclasses, while getDefault and setDefault call Java's static members with a null receiver. A
 * cache read back through getDefault is wrapped in ResponseCacheJNIImpl, which implements get and
 * put by calling the Java object.
 */
using global::System;
using Caffeine.Jni;

namespace java.net {
	public abstract class ResponseCache : java.lang.Object
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod get_mid0;
		private static readonly JMethod put_mid1;
		private static readonly JMethod getDefault_mid2;
		private static readonly JMethod setDefault_mid3;
		
		static ResponseCache()
		{
			clazz = JClass.ForName("java/net/ResponseCache");
			ctor0 = clazz.GetConstructor("()V");
			// The handles for get and put are resolved here, but the C# get and put are abstract
			// and do not call them.
			get_mid0 = clazz.GetMethod("get", "(Ljava/net/URI;Ljava/lang/String;Ljava/util/Map;)Ljava/net/CacheResponse;");
			put_mid1 = clazz.GetMethod("put", "(Ljava/net/URI;Ljava/net/URLConnection;)Ljava/net/CacheRequest;");
			getDefault_mid2 = clazz.GetStaticMethod("getDefault", "()Ljava/net/ResponseCache;");
			setDefault_mid3 = clazz.GetStaticMethod("setDefault", "(Ljava/net/ResponseCache;)V");
		}

		public ResponseCache() : base(ctor0)
		{
		}

		protected ResponseCache(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public ResponseCache(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		
		/// <summary>
		/// arg1 is the request method and arg2 the request headers map, as in Java's
		/// ResponseCache.get.
		/// </summary>
		public abstract CacheResponse get(URI arg0, java.lang.String arg1, java.util.Map arg2);

		public abstract CacheRequest put(URI arg0, URLConnection arg1);

		/// <summary>
		/// A non-null result is always wrapped as ResponseCacheJNIImpl, whatever the Java subclass of the
		/// returned cache is; null is returned when no default cache is set.
		/// </summary>
		public static ResponseCache getDefault()
		{
			var obj = getDefault_mid2.CallObject(null);
			if (obj == null)
				return null;
			var ret = new ResponseCacheJNIImpl(obj);
			return ret;
		}

		/// <summary>
		/// arg0 reaches Java's setDefault unchanged. Java treats null as clearing the default
		/// cache.
		/// </summary>
		public static void setDefault(ResponseCache arg0)
		{
			setDefault_mid3.CallVoid(null, arg0);
		}
	}
}
