/*
 * Represents java/lang/reflect/GenericSignatureFormatError in .NET. The public constructor creates
 * one in the JVM through the Java no-argument constructor, and existing references are wrapped as
 * they are.
 */
namespace java.lang.reflect
{
	using Caffeine.Jni ;

	public class GenericSignatureFormatError : /* extends */ java.lang.ClassFormatError
	{
		private static readonly JClass clazz ;
		private static readonly JConstructor ctor0 ;

		static GenericSignatureFormatError()
		{
			clazz =  JClass.ForName("java/lang/reflect/GenericSignatureFormatError");

			// Only the no-argument Java constructor is resolved here, so no message overload is
			// offered.
			ctor0 =  clazz.GetConstructor("()V");
		}

		public GenericSignatureFormatError() : base(ctor0) {}

		protected GenericSignatureFormatError(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public GenericSignatureFormatError(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
