/*
 * Wraps any Java object that implements RMIServerSocketFactory, so .NET code can ask it for server
 * sockets. The method ID is resolved on the interface, so one ID serves every implementing object.
 */
namespace java.rmi.server
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public sealed class RMIServerSocketFactoryJNIImpl : java.lang.Object, RMIServerSocketFactory
	{
		private static readonly JClass clazz;

		static RMIServerSocketFactoryJNIImpl()
		{
			clazz = JClass.ForName("java/rmi/server/RMIServerSocketFactory");
			createServerSocket_mid0 = clazz.GetMethod("createServerSocket", "(I)Ljava/net/ServerSocket;");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JMethod createServerSocket_mid0;
		public java.net.ServerSocket createServerSocket (int arg0 )
		{
			java.net.ServerSocket __result = new java.net.ServerSocket(createServerSocket_mid0.CallObject(this, arg0));
			return __result;
		}
		public RMIServerSocketFactoryJNIImpl(JObject other) : 
			base(other)
		{
		}
	}
}
