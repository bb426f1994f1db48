/*
 * Managed proxy for the Java ParseException, a ValidationException subtype. The string constructor
 * creates a new Java exception through its one-argument constructor, and the JObject constructor
 * wraps an existing reference. getMessage forwards to the Java override and wraps the returned
 * string.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.driface
{
	public class ParseException : com.dormeto.data.ValidationException
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/driface/ParseException");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); // public ParseException(java.lang.String arg0)
		private static readonly JMethod getMessage_mid0 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");

		public ParseException(global::java.lang.String arg0) : base(ctor0, new object[]{arg0})
		{
		}

		protected ParseException(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public ParseException(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public override global::java.lang.String getMessage()
		{
			return new global::java.lang.String(getMessage_mid0.CallObject(this));
		}
	}
}
