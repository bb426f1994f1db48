/*
 * Looks up the Java IllegalAccessError class and its no-argument and message constructors once, in
 * the static constructor, so each public constructor creates a matching Java error; the JObject
 * constructor wraps an existing Java instance instead.
 */
namespace java.lang
{
	using global::System;

	using Caffeine.Jni ;

	/// <summary>
	/// The String argument is the Java error message.
	/// </summary>
	public class IllegalAccessError : /* extends */ java.lang.IncompatibleClassChangeError
	{
		private static readonly JClass clazz ;
		private static readonly JConstructor ctor0 ;
		private static readonly JConstructor ctor1 ;

		static IllegalAccessError()
		{
			clazz =  JClass.ForName("java/lang/IllegalAccessError");

			ctor0 =  clazz.GetConstructor("()V");
			ctor1 =  clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public IllegalAccessError() : base(ctor0) {}

		public IllegalAccessError(String arg0) : base(ctor1, arg0) {}

		/// <summary>
		/// Lets a subclass pass its own constructor handle and arguments through to the base.
		/// </summary>
		protected IllegalAccessError(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public IllegalAccessError(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
