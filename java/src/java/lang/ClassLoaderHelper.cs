/*
 * Holds only a class handle for a Java helper class resolved by name, plus constructors that
 * forward to the base proxy; no Java methods are bound here.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.lang
{
	internal class ClassLoaderHelper : java.lang.Object
	{
		private static readonly JClass clazz;

		static ClassLoaderHelper()
		{
			clazz = JClass.ForName("java/lang/ClassLoaderHelper");
		}

		protected ClassLoaderHelper(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ClassLoaderHelper(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }
	}
}
