/*
 * Wraps a Java object reference that implements the DOM user-data handler interface so C# code can
 * invoke its handle callback. The static constructor resolves the Java class and the handle method
 * once, and each handle call then forwards its five arguments through that cached method.
 */
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom
{
	public sealed class UserDataHandlerJNIImpl : java.lang.Object, UserDataHandler
	{
		private static readonly JClass clazz;
		
		public static readonly short NODE_CLONED = 1;
		public static readonly short NODE_IMPORTED = 2;
		public static readonly short NODE_DELETED = 3;
		public static readonly short NODE_RENAMED = 4;
		public static readonly short NODE_ADOPTED = 5;
		private static readonly JMethod handle_mid0;
		
		static UserDataHandlerJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/UserDataHandler");
			handle_mid0 = clazz.GetMethod("handle", "(SLjava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)V");
		}
		
		public UserDataHandlerJNIImpl(JObject other) : base(other)
		{
		}
		
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public void handle(short arg0, String arg1, Object arg2, Node arg3, Node arg4)
		{
			handle_mid0.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}
	}
}
