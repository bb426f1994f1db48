/*
 * Gives C# a typed handle for the JVM class java/lang/ApplicationShutdownHooks, resolved once into
 * a static field. It declares no methods, so instances only pass a JObject or constructor handle
 * to the base class.
 */
using System;
using Caffeine.Jni;
using java.lang;

namespace java.lang { 
	internal class ApplicationShutdownHooks : global::java.lang.Object
	{
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("java/lang/ApplicationShutdownHooks");
		
		protected ApplicationShutdownHooks(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ApplicationShutdownHooks(global::Caffeine.Jni.JObject other) : base(other) {}
		
		public static global::Caffeine.Jni.JClass JClass
		{
			get 
			{
				return clazz;
			}
		}
	}
}
