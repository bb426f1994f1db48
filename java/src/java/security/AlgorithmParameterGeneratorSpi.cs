/*
 * Declares the abstract C# wrapper for the Java AlgorithmParameterGeneratorSpi class. It resolves
 * the class and its no-argument constructor once, and it exposes no Java methods, only ways to
 * create or wrap an instance.
 */
using System;

namespace java.security
{
	// Generated from: java.security.AlgorithmParameterGeneratorSpi
	public unsafe abstract class AlgorithmParameterGeneratorSpi : java.lang.Object
	{
		static AlgorithmParameterGeneratorSpi()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/security/AlgorithmParameterGeneratorSpi");
			ctor0 = clazz.GetConstructor("()V");
		}

		public AlgorithmParameterGeneratorSpi() : base(ctor0)
		{
		}

		/// <summary>
		/// Passes a subclass's chosen Java constructor and its arguments through to the base.
		/// </summary>
		protected AlgorithmParameterGeneratorSpi(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Wraps an existing Java reference.
		/// </summary>
		public AlgorithmParameterGeneratorSpi(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JConstructor ctor0;
	}
}
