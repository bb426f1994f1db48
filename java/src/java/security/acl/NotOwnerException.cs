/*
 * Wraps the Java NotOwnerException. Only the no-argument Java constructor is bound, and an
 * existing reference can be wrapped instead.
 */
using System;

namespace java.security.acl {

	/// <java-name>
	/// java/security/acl/NotOwnerException
	/// </java-name>
	public partial class NotOwnerException : global::java.lang.Exception {
		
		/// <internal>
		/// Lazy-loaded reference class of NotOwnerException.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/security/acl/NotOwnerException");
		
		/// <summary>
		/// Hides java.lang.Exception's property so that it returns this class.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Passes a subclass's constructor id and arguments to the parent.
		/// </summary>
		protected NotOwnerException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public NotOwnerException (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// Creates the exception on the Java side with no message.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor ("()V");
		/// <java-name>
		/// java/security/acl/NotOwnerException/()
		/// </java-name>
		public NotOwnerException () : base (ctor0)
		{
		}
		
	}
	
}
