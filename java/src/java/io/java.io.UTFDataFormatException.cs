/*
 * Lets managed code create or wrap a Java UTFDataFormatException, choosing between the no-argument
 * and the message-taking Java constructors by their JNI signatures.
 */
using System;
using Caffeine.Jni;
namespace java.io
{
	public class UTFDataFormatException : IOException
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/io/UTFDataFormatException");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		public UTFDataFormatException() : base (ctor0, new object[]{}) {}
		/// <summary>
		/// The message is passed as a Java string wrapper, which matches the (Ljava/lang/String;)V
		/// signature held in ctor1.
		/// </summary>
		public UTFDataFormatException(java.lang.String arg0) : base (ctor1, new object[]{arg0}) {}
		protected UTFDataFormatException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public UTFDataFormatException(Caffeine.Jni.JObject other) : base(other) {}
	}
}
