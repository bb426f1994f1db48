/*
 * Creates or wraps a Java ConnectException. Here ctor0 takes a string and ctor1 takes nothing, the
 * reverse of the order used in UTFDataFormatException.
 */
using System;
using Caffeine.Jni;
namespace java.net
{
	public class ConnectException : SocketException
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/net/ConnectException");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");
		public ConnectException(java.lang.String arg0) : base (ctor0, new object[]{arg0}) {}
		public ConnectException() : base (ctor1, new object[]{}) {}
		protected ConnectException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ConnectException(Caffeine.Jni.JObject other) : base(other) {}
	}
}
