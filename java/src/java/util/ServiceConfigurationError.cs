/*
 * Wraps the Java ServiceConfigurationError so it can be created from .NET. A static constructor
 * resolves the Java class and two constructor handles once. Each public constructor forwards its
 * arguments to the matching handle through the base Error wrapper.
 */
using System;


#pragma warning disable 1591

namespace java.util
{
	public class ServiceConfigurationError : global::java.lang.Error
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;

		/// <summary>
		/// Runs once before the type is first used, so ctor0 and ctor1 are set before any
		/// constructor below reads them; an exception thrown here would surface as a
		/// TypeInitializationException on first use.
		/// </summary>
		static ServiceConfigurationError()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("java/util/ServiceConfigurationError");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
		}
		
		public ServiceConfigurationError (global::java.lang.String @arg0) : base (ctor0, new object[] { @arg0 }) {}
		
		public ServiceConfigurationError (global::java.lang.String @arg0, global::java.lang.Throwable @arg1) : base (ctor1, new object[] { @arg0, @arg1 }) {}

		protected ServiceConfigurationError (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		public ServiceConfigurationError (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

	} /* class ServiceConfigurationError */
}

#pragma warning restore 1591
