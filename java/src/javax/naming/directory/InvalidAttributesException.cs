/*
 * Wraps the Java InvalidAttributesException, another NamingException subclass, which can be built
 * from .NET with a message, with none, or around an existing Java reference. The class and two
 * constructor handles are resolved once, before the type is first used.
 */
using System;


#pragma warning disable 1591

namespace javax.naming.directory
{
	public class InvalidAttributesException : global::javax.naming.NamingException
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;

		static InvalidAttributesException()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/naming/directory/InvalidAttributesException");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor ("()V");
		}
		
		public InvalidAttributesException (global::java.lang.String @arg0) : base (ctor0, new object[] { @arg0 }) {}
		
		public InvalidAttributesException () : base (ctor1, new object[0]) {}

		protected InvalidAttributesException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		/// <summary>
		/// Binds to an existing Java exception reference without calling any resolved constructor
		/// handle.
		/// </summary>
		public InvalidAttributesException (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

	} /* class InvalidAttributesException */
}

#pragma warning restore 1591
