/*
 * Wraps the Java ServerCloneException, a CloneNotSupportedException subtype. It can be created
 * with a message alone or with a message and a nested exception. getCause and getMessage are
 * overridden to call Java through this class's own method ids rather than the parent's.
 */
using System;

namespace java.rmi.server {

	/// <java-name>
	/// java/rmi/server/ServerCloneException
	/// </java-name>
	public partial class ServerCloneException : global::java.lang.CloneNotSupportedException {
		
		/// <internal>
		/// Lazy-loaded reference class of ServerCloneException.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/rmi/server/ServerCloneException");
		
		/// <summary>
		/// Hides the parent's property so that it returns java/rmi/server/ServerCloneException.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Passes a constructor id and arguments to the parent, so a subclass can create its own
		/// Java type.
		/// </summary>
		protected ServerCloneException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		/// <summary>
		/// Wraps an existing Java exception reference.
		/// </summary>
		public ServerCloneException (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// The message-only constructor; Java provides no constructor without arguments here.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		/// <java-name>
		/// java/rmi/server/ServerCloneException/(Ljava/lang/String;)
		/// </java-name>
		public ServerCloneException (global::java.lang.String arg0) : base (ctor0, arg0)
		{
		}
		
		/// <summary>
		/// The second argument is the nested exception, and Java reports it as the cause.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Exception;)V");
		/// <java-name>
		/// java/rmi/server/ServerCloneException/(Ljava/lang/String;Ljava/lang/Exception;)
		/// </java-name>
		public ServerCloneException (global::java.lang.String arg0, global::java.lang.Exception arg1) : base (ctor1, arg0, arg1)
		{
		}
		
		/// <java-name>
		/// getCause
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod getCause_mid0 = clazz.GetMethod ("getCause", "()Ljava/lang/Throwable;");
		/// <summary>
		/// Calls getCause on this Java class and wraps the reference in a new Throwable.
		/// </summary>
		public override global::java.lang.Throwable getCause ()
		{
			global::java.lang.Throwable o = new global::java.lang.Throwable (getCause_mid0.CallObject (this));
			return o;
		}
		
		/// <java-name>
		/// getMessage
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod getMessage_mid1 = clazz.GetMethod ("getMessage", "()Ljava/lang/String;");
		/// <summary>
		/// The text comes from the Java side, so it may differ from the message passed to the
		/// constructor.
		/// </summary>
		public override global::java.lang.String getMessage ()
		{
			global::java.lang.String o = new global::java.lang.String (getMessage_mid1.CallObject (this));
			return o;
		}
		
	}
	
}
