/*
 * Builds Java InstantiationException objects from C#, choosing the no-argument or the
 * string-message Java constructor to match the C# overload called, or wraps an existing Java
 * reference.
 */
using System;

using Caffeine.Jni;

namespace java.lang
{
	public class InstantiationException : ReflectiveOperationException
	{
		#region Class and constructor

		private static readonly JClass clazz;


		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static InstantiationException ()
		{
			clazz = JClass.ForName("java/lang/InstantiationException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		/// <summary>
		/// ctor0 has descriptor ()V, so no arguments follow it in the base call.
		/// </summary>
		public InstantiationException () : base (ctor0  )
		{
		}

		public InstantiationException (String arg0) : base (ctor1, arg0)
		{
		}

		protected InstantiationException (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public InstantiationException (JObject other) : base (other) { }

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
