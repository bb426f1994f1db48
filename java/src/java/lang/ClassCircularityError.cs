/*
 * Proxies a Java linkage error through JNI. The static constructor resolves the class and its
 * no-argument and one-string constructors, which the matching public constructors pass to the
 * LinkageError base.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace java.lang
{
	public class ClassCircularityError : java.lang.LinkageError
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static ClassCircularityError()
		{
			clazz = JClass.ForName("java/lang/ClassCircularityError");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}


		/// <summary>
		/// Uses the "()V" handle, so the Java error is created with no message.
		/// </summary>
		public ClassCircularityError () : base(ctor0) {}

		public ClassCircularityError (java.lang.String arg0) : base(ctor1, arg0) {}

		protected ClassCircularityError(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ClassCircularityError(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }
	}
}
