/*
 * Wraps the Java AclNotFoundException. It can create a new Java instance through the no-argument
 * constructor id, or wrap an existing reference.
 */
using System;

namespace java.security.acl {

	/// <java-name>
	/// java/security/acl/AclNotFoundException
	/// </java-name>
	public partial class AclNotFoundException : global::java.lang.Exception {
		
		/// <internal>
		/// Lazy-loaded reference class of AclNotFoundException.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/security/acl/AclNotFoundException");
		
		/// <summary>
		/// Hides the parent's property so that it names this class.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Subclasses use this to create a Java object with a constructor id of their own.
		/// </summary>
		protected AclNotFoundException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public AclNotFoundException (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// The ()V descriptor picks the Java constructor with no arguments.
		/// </summary>
		static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor ("()V");
		/// <java-name>
		/// java/security/acl/AclNotFoundException/()
		/// </java-name>
		public AclNotFoundException () : base (ctor0)
		{
		}
		
	}
	
}
