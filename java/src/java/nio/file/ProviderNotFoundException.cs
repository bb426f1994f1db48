/*
 * Wraps java.nio.file.ProviderNotFoundException, a subclass of the RuntimeException wrapper. It
 * can create the Java exception with or without a message, or wrap an existing one.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public class ProviderNotFoundException : java.lang.RuntimeException
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
	
		static ProviderNotFoundException()
		{
			clazz = JClass.ForName("java/nio/file/ProviderNotFoundException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}
		
		public ProviderNotFoundException() :  base(ctor0)
		{
		}
		
		/// <summary>
		/// The message goes to the Java constructor with descriptor "(Ljava/lang/String;)V".
		/// </summary>
		public ProviderNotFoundException(java.lang.String arg0) :  base(ctor1, arg0)
		{
		}
		
		/// <summary>
		/// For subclasses that supply their own constructor handle.
		/// </summary>
		protected ProviderNotFoundException(JConstructor ctr, params object[] args) :  base(ctr, args)
		{
		}
	
		public ProviderNotFoundException(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
	}
}
