/*
 * Wraps a Java object that implements the Activator interface. activate passes an activation ID
 * and a boolean, sent as the descriptor's Z, to Java and wraps the returned reference in a new
 * MarshalledObject.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.activation
{
	public sealed class ActivatorJNIImpl : java.lang.Object, Activator, Remote
	{
		private static readonly JClass clazz;
		private static readonly JMethod activate_mid0;
	
		static ActivatorJNIImpl()
		{
			clazz = JClass.ForName("java/rmi/activation/Activator");
			activate_mid0 = clazz.GetMethod("activate", "(Ljava/rmi/activation/ActivationID;Z)Ljava/rmi/MarshalledObject;");
		}
		
		public ActivatorJNIImpl(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public MarshalledObject activate(ActivationID arg0, bool arg1)
		{
			MarshalledObject _result = new MarshalledObject(activate_mid0.CallObject(this, arg0, arg1));
			return _result;
		}
	}
}
