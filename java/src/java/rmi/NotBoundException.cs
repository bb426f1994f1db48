/*
 * Wraps the Java NotBoundException, with C# constructors for its no-argument and message forms,
 * each tied to a constructor handle resolved by JNI descriptor in the static constructor.
 */
using System;
using java.lang;

namespace java.rmi
{
	// Generated from: java.rmi.NotBoundException
	public unsafe class NotBoundException : java.lang.Exception
	{
		static NotBoundException()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/rmi/NotBoundException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public NotBoundException() : base(ctor0)
		{
		}

		/// <summary>
		/// arg0 is the detail message, matching the (Ljava/lang/String;)V constructor resolved as
		/// ctor1.
		/// </summary>
		public NotBoundException(java.lang.String arg0) : base(ctor1, arg0)
		{
		}

		protected NotBoundException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public NotBoundException(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JConstructor ctor0;
		static readonly Caffeine.Jni.JConstructor ctor1;
	}
}
