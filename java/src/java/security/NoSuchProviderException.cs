/*
 * Represents Java's NoSuchProviderException in .NET. The two public constructors create a new Java
 * exception through the "()V" or "(Ljava/lang/String;)V" constructor resolved at type
 * initialization. The JObject constructor builds the wrapper from an existing Java exception.
 */
namespace java.security
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public class NoSuchProviderException : GeneralSecurityException
	{
		private static readonly JClass clazz;

		static NoSuchProviderException()
		{
			clazz = JClass.ForName("java/security/NoSuchProviderException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JConstructor ctor0;
		public NoSuchProviderException() : 
			base(ctor0)
		{
		}

		private static readonly JConstructor ctor1;
		/// <summary>
		/// arg0 becomes the detail message of the new Java exception.
		/// </summary>
		public NoSuchProviderException(java.lang.String arg0) : 
			base(ctor1, arg0)
		{
		}
		protected NoSuchProviderException(JConstructor ctr, params object[] args) : 
			base(ctr, args)
		{
		}

		public NoSuchProviderException(JObject other) : 
			base(other)
		{
		}
	}
}
