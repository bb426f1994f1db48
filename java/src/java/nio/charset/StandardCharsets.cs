/*
 * Binds the Java class java/nio/charset/StandardCharsets and lets .NET code wrap an existing
 * reference to it. None of its fields or methods are mapped here.
 */
namespace java.nio.charset
{
	using System ;

	using Caffeine.Jni ;

	public sealed class StandardCharsets : /* extends */ java.lang.Object
	{
		private static readonly JClass clazz ;

		static StandardCharsets()
		{
			clazz =  JClass.ForName("java/nio/charset/StandardCharsets");
		}

		protected StandardCharsets(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public StandardCharsets(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
