using System;
using java.rmi.server;

namespace java.rmi.server {

	/// <internal>
	/// Auto-generated internal JNI Implementation class for Unreferenced
	/// </internal>
	public sealed partial class UnreferencedJNIImpl : global::java.lang.Object, Unreferenced {
		
		/// <internal>
		/// Lazy-loaded reference class of Unreferenced.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/rmi/server/Unreferenced");
		
		/// <summary>
		/// Hides the java.lang.Object JClass so the Unreferenced interface class is reported.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// The reference must point to a Java object that implements java/rmi/server/Unreferenced.
		/// The method lookup below is made on that interface.
		/// </summary>
		public UnreferencedJNIImpl (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// Resolved on the interface. The Java VM dispatches to the implementing class at call
		/// time.
		/// </summary>
		static readonly global::Caffeine.Jni.JMethod unreferenced_mid0 = clazz.GetMethod ("unreferenced", "()V");
		public void unreferenced ()
		{
			unreferenced_mid0.CallVoid (this);
		}
		
	}
	
}
