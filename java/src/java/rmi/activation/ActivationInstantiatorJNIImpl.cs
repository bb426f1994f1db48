/*
 * Wraps a Java object that implements ActivationInstantiator, so C# code can call newInstance on
 * it. The class lives on the Java side, and the single method id is looked up on it when the type
 * loads.
 */
using System;
using java.rmi.activation;

namespace java.rmi.activation {

	/// <internal>
	/// Auto-generated internal JNI Implementation class for ActivationInstantiator
	/// </internal>
	public sealed partial class ActivationInstantiatorJNIImpl : global::java.lang.Object, ActivationInstantiator, global::java.rmi.Remote {
		
		/// <internal>
		/// Lazy-loaded reference class of ActivationInstantiator.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/rmi/activation/ActivationInstantiator");
		
		/// <summary>
		/// Hides the parent property so that it returns the ActivationInstantiator interface class.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// This is the only constructor; it accepts just an existing Java reference.
		/// </summary>
		public ActivationInstantiatorJNIImpl (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// The descriptor takes an ActivationID and an ActivationDesc and returns a
		/// MarshalledObject.
		/// </summary>
		static readonly global::Caffeine.Jni.JMethod newInstance_mid0 = clazz.GetMethod ("newInstance", "(Ljava/rmi/activation/ActivationID;Ljava/rmi/activation/ActivationDesc;)Ljava/rmi/MarshalledObject;");
		public global::java.rmi.MarshalledObject newInstance (global::java.rmi.activation.ActivationID arg0, global::java.rmi.activation.ActivationDesc arg1)
		{
			// The returned reference is wrapped in a new C# MarshalledObject.
			global::java.rmi.MarshalledObject o = new global::java.rmi.MarshalledObject (newInstance_mid0.CallObject (this, arg0, arg1));
			return o;
		}
		
	}
	
}
