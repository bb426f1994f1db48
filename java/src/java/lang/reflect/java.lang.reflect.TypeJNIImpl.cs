/*
 * Wraps an existing Java object as the reflect Type interface, resolving only the interface class
 * and calling no Java methods.
 */
using System;
using Caffeine.Jni;
namespace java.lang.reflect
{
	public sealed class TypeJNIImpl : Object, Type
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/reflect/Type");
		public TypeJNIImpl(JObject other) : base(other)
		{
		}
	}
}
