/*
 * Represents the Java error java/lang/UnknownError in .NET. New instances are created in the JVM
 * through its no-argument or String constructor, or an existing reference is wrapped as it is. The
 * handles are resolved once in the static constructor.
 */
namespace java.lang
{
	using global::System;

	using Caffeine.Jni ;

	public class UnknownError : /* extends */ java.lang.VirtualMachineError
	{
		private static readonly JClass clazz ;
		private static readonly JConstructor ctor0 ;
		private static readonly JConstructor ctor1 ;

		static UnknownError()
		{
			clazz =  JClass.ForName("java/lang/UnknownError");

			ctor0 =  clazz.GetConstructor("()V");
			ctor1 =  clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public UnknownError() : base(ctor0) {}

		/// <summary>
		/// arg0 becomes the Java error's detail message.
		/// </summary>
		public UnknownError(String arg0) : base(ctor1, arg0) {}

		protected UnknownError(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public UnknownError(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
