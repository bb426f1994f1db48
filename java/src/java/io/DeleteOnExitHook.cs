/*
 * Gives C# a handle on the Java java.io.DeleteOnExitHook class. Only the class itself is resolved,
 * and with no public creating constructor, instances here only wrap existing Java references or
 * come from a subclass.
 */
#pragma warning disable 1591 // disable warnings about missing comments

using System;

using Caffeine.Annotations;
using Caffeine.Jni;

namespace java.io
{
	class DeleteOnExitHook : java.lang.Object
	{
		private static readonly Caffeine.Jni.JClass clazz;

		static DeleteOnExitHook()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/io/DeleteOnExitHook");
		}

		protected DeleteOnExitHook(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public DeleteOnExitHook(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass
		{
			get { return clazz; }
		}
	}
}
#pragma warning restore 1591
