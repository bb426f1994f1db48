/*
 * Wraps Java's UnsupportedCharsetException so it can be created and queried from C#. The class,
 * its one-string constructor and getCharsetName are resolved once in the static constructor and
 * then invoked through the JNI bridge.
 */
using System;
using Caffeine.Jni;

namespace java.nio.charset
{
	public class UnsupportedCharsetException : java.lang.IllegalArgumentException
	{
		private static readonly JClass clazz;
		
		private static readonly JConstructor ctor0;
		
		private static readonly JMethod getCharsetName_mid0;
		
		static UnsupportedCharsetException()
		{
			clazz = JClass.ForName("java/nio/charset/UnsupportedCharsetException");
			
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			
			getCharsetName_mid0 = clazz.GetMethod("getCharsetName", "()Ljava/lang/String;");
		}
		
		/// <summary>
		/// Creates a new Java exception, passing the charset name as the only constructor argument.
		/// </summary>
		public UnsupportedCharsetException (java.lang.String arg0) : base(ctor0, new object[] {arg0})
		{
		}
		
		protected UnsupportedCharsetException (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public static JClass JClass { get { return clazz; } }
		
		public UnsupportedCharsetException (JObject other) : base (other)
		{
		}
		
		public virtual java.lang.String getCharsetName ()
		{
			return new java.lang.String (getCharsetName_mid0.CallObject (this, new object[0]));
		}
	}
}
