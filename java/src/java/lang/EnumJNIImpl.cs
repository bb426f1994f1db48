/*
 * Wraps an existing Java reference as a java/lang/Enum object, caching that class handle in the
 * static constructor.
 */
namespace java.lang
{
	using global::System;

	using Caffeine.Jni ;

	public sealed class EnumJNIImpl : /* extends */ java.lang.Enum
	{
		private static readonly JClass clazz ;

		static EnumJNIImpl()
		{
			clazz =  JClass.ForName("java/lang/Enum");
		}

		public EnumJNIImpl(JObject other) : base(other) {}

	}
}
