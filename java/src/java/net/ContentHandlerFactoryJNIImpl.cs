using Caffeine.Jni;

namespace java.net {
	public sealed class ContentHandlerFactoryJNIImpl:java.lang.Object,ContentHandlerFactory {
		private static readonly JClass clazz;
		private static readonly JMethod createContentHandler_mid0;
		static ContentHandlerFactoryJNIImpl() {
			clazz=JClass.ForName("java/net/ContentHandlerFactory");
			createContentHandler_mid0=clazz.GetMethod("createContentHandler","(Ljava/lang/String;)Ljava/net/ContentHandler;");
		}
		public ContentHandlerFactoryJNIImpl(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
		public ContentHandler createContentHandler(java.lang.String arg0) {
			// A new wrapper is built around whatever handle the Java call returns.
			return new ContentHandlerJNIImpl(createContentHandler_mid0.CallObject(this,arg0));
		}
	}
}
