/*
 * Creates and wraps Java serializable permission objects through JNI; each public constructor
 * passes a resolved constructor handle and its arguments to the base proxy constructor.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace java.io
{
	public sealed class SerializablePermission : java.security.BasicPermission
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static SerializablePermission()
		{
			clazz = JClass.ForName("java/io/SerializablePermission");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			// The two-string descriptor selects the Java constructor taking two strings, used by
			// the second public constructor.
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
		}


		/// <summary>
		/// C# runs the static constructor before this constructor and its base call, so ctor0 is
		/// already resolved when it is passed.
		/// </summary>
		public SerializablePermission (java.lang.String arg0) : base(ctor0, arg0) {}

		public SerializablePermission (java.lang.String arg0, java.lang.String arg1) : base(ctor1, arg0, arg1) {}

		protected SerializablePermission(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public SerializablePermission(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }
	}
}
