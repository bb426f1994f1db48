/*
 * Wraps the Java class java/lang/ConditionalSpecialCasing for .NET code. It caches the class
 * handle in the static constructor and maps no Java methods. Instances can only be built from an
 * existing Java reference or a subclass constructor handle.
 */
namespace java.lang
{
	using global::System;

	using Caffeine.Jni ;

	internal sealed class ConditionalSpecialCasing : /* extends */ java.lang.Object
	{
		private static readonly JClass clazz ;

		static ConditionalSpecialCasing()
		{
			clazz =  JClass.ForName("java/lang/ConditionalSpecialCasing");
		}

		protected ConditionalSpecialCasing(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public ConditionalSpecialCasing(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
