/*
 * Wraps the Java ServiceUnavailableException, a NamingException subclass, so it can be created
 * from .NET with or without a message, or around an existing reference. The class and both
 * constructor handles are resolved once in the static constructor.
 */
using System;


#pragma warning disable 1591

namespace javax.naming
{
	public class ServiceUnavailableException : global::javax.naming.NamingException
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;

		static ServiceUnavailableException()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/naming/ServiceUnavailableException");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor ("()V");
		}
		
		public ServiceUnavailableException (global::java.lang.String @arg0) : base (ctor0, new object[] { @arg0 }) {}
		
		/// <summary>
		/// The empty argument array matches the "()V" descriptor of ctor1.
		/// </summary>
		public ServiceUnavailableException () : base (ctor1, new object[0]) {}

		/// <summary>
		/// Forwards any constructor handle and its arguments to the base, for use by derived
		/// wrappers.
		/// </summary>
		protected ServiceUnavailableException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		public ServiceUnavailableException (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

	} /* class ServiceUnavailableException */
}

#pragma warning restore 1591
