/*
 * Builds Java AssertionError objects from C#. The static constructor resolves the Java class and
 * nine constructors, and each public C# constructor passes the base class the Java constructor
 * whose descriptor matches its own parameter types, together with its arguments.
 */
using System;

using Caffeine.Jni;

namespace java.lang
{
	public class AssertionError : Error
	{
		#region Class and constructor

		private static readonly JClass clazz;


		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JConstructor ctor2;
		private static readonly JConstructor ctor3;
		private static readonly JConstructor ctor4;
		private static readonly JConstructor ctor5;
		private static readonly JConstructor ctor6;
		private static readonly JConstructor ctor7;
		private static readonly JConstructor ctor8;

		static AssertionError ()
		{
			clazz = JClass.ForName("java/lang/AssertionError");
			// There is one descriptor per argument type: (I)V takes an int and returns void, so
			// AssertionError(5) reaches this handle.
			ctor0 = clazz.GetConstructor("(I)V");
			ctor1 = clazz.GetConstructor("(J)V");
			ctor2 = clazz.GetConstructor("(F)V");
			ctor3 = clazz.GetConstructor("(D)V");
			ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor5 = clazz.GetConstructor("()V");
			ctor6 = clazz.GetConstructor("(Ljava/lang/Object;)V");
			ctor7 = clazz.GetConstructor("(Z)V");
			ctor8 = clazz.GetConstructor("(C)V");
		}

		public AssertionError (int arg0) : base (ctor0, arg0)
		{
		}

		public AssertionError (long arg0) : base (ctor1, arg0)
		{
		}

		public AssertionError (float arg0) : base (ctor2, arg0)
		{
		}

		public AssertionError (double arg0) : base (ctor3, arg0)
		{
		}

		public AssertionError (String arg0, Throwable arg1) : base (ctor4, arg0, arg1)
		{
		}

		public AssertionError () : base (ctor5  )
		{
		}

		public AssertionError (Object arg0) : base (ctor6, arg0)
		{
		}

		public AssertionError (bool arg0) : base (ctor7, arg0)
		{
		}

		public AssertionError (char arg0) : base (ctor8, arg0)
		{
		}

		/// <summary>
		/// Lets subclasses pick their own Java constructor handle and arguments.
		/// </summary>
		protected AssertionError (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		/// <summary>
		/// Wraps an existing Java object reference without calling any Java constructor.
		/// </summary>
		public AssertionError (JObject other) : base (other) { }

		#endregion

		#region Properties

		public static JClass JClass {
			get {
				return clazz;
			}
		}
		#endregion

		#region Java to C# adapters


		#endregion

	}
}
