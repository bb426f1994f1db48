/*
 * Wraps the Java CloneNotSupportedException class for C# code. The constructors without a JObject
 * create the Java exception through constructor ids that are looked up once on the class
 * reference. C# runs static initializers in the order they appear, so clazz must stay above ctor0
 * and ctor1, which read it. The JObject constructor wraps an exception that already exists on the
 * Java side.
 */
using System;

namespace java.lang {

	/// <java-name>
	/// java/lang/CloneNotSupportedException
	/// </java-name>
	public partial class CloneNotSupportedException : global::java.lang.Exception {
		
		/// <internal>
		/// Lazy-loaded reference class of CloneNotSupportedException.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/lang/CloneNotSupportedException");
		
		/// <summary>
		/// The new modifier hides the parent's property, so this type returns its own class rather
		/// than java.lang.Exception's.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		protected CloneNotSupportedException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public CloneNotSupportedException (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor ("()V");
		/// <java-name>
		/// java/lang/CloneNotSupportedException/()
		/// </java-name>
		public CloneNotSupportedException () : base (ctor0)
		{
		}
		
		static readonly global::Caffeine.Jni.JConstructor ctor1 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		/// <java-name>
		/// java/lang/CloneNotSupportedException/(Ljava/lang/String;)
		/// </java-name>
		public CloneNotSupportedException (global::java.lang.String arg0) : base (ctor1, arg0)
		{
		}
		
	}
	
}
