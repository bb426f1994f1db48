/*
 * Wraps the Java RMISecurityException, which has no no-argument form here. Both public creating
 * constructors take a message, and the second adds another string.
 */
using System;
using java.lang;

namespace java.rmi
{
	// Generated from: java.rmi.RMISecurityException
	public unsafe class RMISecurityException : java.lang.SecurityException
	{
		static RMISecurityException()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/rmi/RMISecurityException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
		}

		public RMISecurityException(java.lang.String arg0) : base(ctor0, arg0)
		{
		}

		/// <summary>
		/// Both strings are passed in order to the two-String Java constructor resolved as ctor1.
		/// </summary>
		public RMISecurityException(java.lang.String arg0, java.lang.String arg1) : base(ctor1, arg0, arg1)
		{
		}

		protected RMISecurityException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Wraps an existing Java exception object rather than creating one.
		/// </summary>
		public RMISecurityException(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JConstructor ctor0;
		static readonly Caffeine.Jni.JConstructor ctor1;
	}
}
