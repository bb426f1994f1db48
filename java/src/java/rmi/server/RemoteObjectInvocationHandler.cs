/*
 * Wraps the Java RemoteObjectInvocationHandler, which is a RemoteObject and also a reflection
 * InvocationHandler. One constructor builds the handler from a RemoteRef through a cached
 * constructor id. invoke forwards a proxied call, with its target, Method and arguments, to the
 * Java object.
 */
using System;

namespace java.rmi.server {

	/// <java-name>
	/// java/rmi/server/RemoteObjectInvocationHandler
	/// </java-name>
	public partial class RemoteObjectInvocationHandler : global::java.rmi.server.RemoteObject, global::java.lang.reflect.InvocationHandler {
		
		/// <internal>
		/// Lazy-loaded reference class of RemoteObjectInvocationHandler.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/rmi/server/RemoteObjectInvocationHandler");
		
		/// <summary>
		/// Hides RemoteObject's property so that it names this class.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Lets subclasses create the Java object with a constructor id of their own.
		/// </summary>
		protected RemoteObjectInvocationHandler (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		/// <summary>
		/// Wraps an existing handler reference without creating a new Java object.
		/// </summary>
		public RemoteObjectInvocationHandler (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// The descriptor (Ljava/rmi/server/RemoteRef;)V matches the only Java constructor bound
		/// here.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor ("(Ljava/rmi/server/RemoteRef;)V");
		/// <java-name>
		/// java/rmi/server/RemoteObjectInvocationHandler/(Ljava/rmi/server/RemoteRef;)
		/// </java-name>
		public RemoteObjectInvocationHandler (global::java.rmi.server.RemoteRef arg0) : base (ctor0, arg0)
		{
		}
		
		/// <java-name>
		/// invoke
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod invoke_mid0 = clazz.GetMethod ("invoke", "(Ljava/lang/Object;Ljava/lang/reflect/Method;[Ljava/lang/Object;)Ljava/lang/Object;");
		/// <summary>
		/// arg0 is the proxy object, arg1 the reflected method and arg2 its arguments; the Java
		/// result is wrapped in a new java.lang.Object.
		/// </summary>
		public virtual global::java.lang.Object invoke (global::java.lang.Object arg0, global::java.lang.reflect.Method arg1, global::java.lang.Object[] arg2)
		{
			global::java.lang.Object o = new global::java.lang.Object (invoke_mid0.CallObject (this, arg0, arg1, arg2));
			return o;
		}
		
	}
	
}
