/*
 * Wraps the Java SkeletonNotFoundException, a RemoteException subtype. New instances are created
 * through one of two constructor ids, taking either a message or a message with a nested
 * exception, and both ids are read from clazz when the type loads.
 */
using System;

namespace java.rmi.server {

	/// <java-name>
	/// java/rmi/server/SkeletonNotFoundException
	/// </java-name>
	public partial class SkeletonNotFoundException : global::java.rmi.RemoteException {
		
		/// <internal>
		/// Lazy-loaded reference class of SkeletonNotFoundException.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/rmi/server/SkeletonNotFoundException");
		
		/// <summary>
		/// Hides RemoteException's property so that it names this class.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Lets subclasses pass their own constructor id down the chain.
		/// </summary>
		protected SkeletonNotFoundException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		/// <summary>
		/// Wraps an already existing Java exception.
		/// </summary>
		public SkeletonNotFoundException (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// Takes only the detail message.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		/// <java-name>
		/// java/rmi/server/SkeletonNotFoundException/(Ljava/lang/String;)
		/// </java-name>
		public SkeletonNotFoundException (global::java.lang.String arg0) : base (ctor0, arg0)
		{
		}
		
		/// <summary>
		/// The message is paired with the nested exception that caused it.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Exception;)V");
		/// <java-name>
		/// java/rmi/server/SkeletonNotFoundException/(Ljava/lang/String;Ljava/lang/Exception;)
		/// </java-name>
		public SkeletonNotFoundException (global::java.lang.String arg0, global::java.lang.Exception arg1) : base (ctor1, arg0, arg1)
		{
		}
		
	}
	
}
