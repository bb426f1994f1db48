/*
 * Represents java/nio/charset/CoderMalfunctionError in .NET. The public constructor builds one in
 * the JVM from the Java exception arg0, using the (Ljava/lang/Exception;)V constructor. Existing
 * references are wrapped directly.
 */
namespace java.nio.charset
{
	using System ;

	using Caffeine.Jni ;

	public class CoderMalfunctionError : /* extends */ java.lang.Error
	{
		private static readonly JClass clazz ;
		private static readonly JConstructor ctor0 ;

		static CoderMalfunctionError()
		{
			clazz =  JClass.ForName("java/nio/charset/CoderMalfunctionError");

			ctor0 =  clazz.GetConstructor("(Ljava/lang/Exception;)V");
		}

		public CoderMalfunctionError(java.lang.Exception arg0) : base(ctor0, arg0) {}

		protected CoderMalfunctionError(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public CoderMalfunctionError(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
