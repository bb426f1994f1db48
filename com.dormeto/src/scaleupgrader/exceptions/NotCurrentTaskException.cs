/*
 * Proxy for the Java NotCurrentTaskException, an IOException subtype that adds only constructors
 * and no methods of its own.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.scaleupgrader.exceptions
{
	public class NotCurrentTaskException : global::java.io.IOException
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/scaleupgrader/exceptions/NotCurrentTaskException");
		/// <summary>
		/// The three Java constructors take a message, a message and a cause, or only a cause, and
		/// each public C# constructor below passes its arguments to the matching one.
		/// </summary>
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); // public NotCurrentTaskException(java.lang.String arg0)
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V"); // public NotCurrentTaskException(java.lang.String arg0, java.lang.Throwable arg1)
		private static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/lang/Throwable;)V"); // public NotCurrentTaskException(java.lang.Throwable arg0)

		public NotCurrentTaskException(global::java.lang.String arg0) : base(ctor0, new object[]{arg0})
		{
		}

		public NotCurrentTaskException(global::java.lang.String arg0, global::java.lang.Throwable arg1) : base(ctor1, new object[]{arg0, arg1})
		{
		}

		public NotCurrentTaskException(global::java.lang.Throwable arg0) : base(ctor2, new object[]{arg0})
		{
		}

		protected NotCurrentTaskException(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Wraps a Java exception that already exists instead of creating a new one.
		/// </summary>
		public NotCurrentTaskException(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
	}
}
