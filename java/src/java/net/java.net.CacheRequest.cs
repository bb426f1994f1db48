/*
 * Abstract base for Java CacheRequest wrappers. The no-argument constructor uses the Java ()V
 * constructor, and subclasses supply abort and getBody, as CacheRequestJNIImpl does by forwarding
 * them to Java.
 */
using System;
using Caffeine.Jni;
namespace java.net
{
	public abstract class CacheRequest : java.lang.Object
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/net/CacheRequest");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		private static readonly JMethod abort_mid0 = clazz.GetMethod("abort", "()V");
		private static readonly JMethod getBody_mid1 = clazz.GetMethod("getBody", "()Ljava/io/OutputStream;");
		public abstract void abort();
		public abstract java.io.OutputStream getBody();
		/// <summary>
		/// Passes the Java no-argument constructor handle and an empty argument array to the base
		/// constructor.
		/// </summary>
		public CacheRequest() : base (ctor0, new object[]{}) {}
		protected CacheRequest(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public CacheRequest(Caffeine.Jni.JObject other) : base(other) {}
	}
}
