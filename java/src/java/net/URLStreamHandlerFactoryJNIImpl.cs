/*
 * Wraps an existing Java object that implements java.net.URLStreamHandlerFactory so C# code can
 * use it through the URLStreamHandlerFactory interface. Its only constructor takes a Java
 * reference, and createURLStreamHandler forwards the protocol string and wraps the handler it gets
 * back in URLStreamHandlerJNIImpl.
 */
namespace java.net {
	public sealed class URLStreamHandlerFactoryJNIImpl : java.lang.Object, URLStreamHandlerFactory {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod createURLStreamHandler_mid0;
		static URLStreamHandlerFactoryJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/net/URLStreamHandlerFactory");
			createURLStreamHandler_mid0 = clazz.GetMethod("createURLStreamHandler", "(Ljava/lang/String;)Ljava/net/URLStreamHandler;");
		}
		public URLStreamHandlerFactoryJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		public URLStreamHandler createURLStreamHandler(java.lang.String arg0)
		{
			return new URLStreamHandlerJNIImpl(createURLStreamHandler_mid0.CallObject(this, new object[] { arg0 }));
		}
	}
}
