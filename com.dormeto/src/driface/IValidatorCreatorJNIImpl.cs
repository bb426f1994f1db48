/*
 * Lets managed code call an IValidatorCreator implemented in Java: it wraps a Java reference it is
 * given, and getValidator invokes the interface method on it and wraps the result in an
 * IValidatorJNIImpl proxy.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.driface
{
	public sealed class IValidatorCreatorJNIImpl : java.lang.Object, com.dormeto.driface.IValidatorCreator
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/driface/IValidatorCreator");
		private static readonly JMethod getValidator_mid0 = clazz.GetMethod("getValidator", "()Lcom/dormeto/data/IValidator;");

		public IValidatorCreatorJNIImpl(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public com.dormeto.data.IValidator getValidator()
		{
			return new global::com.dormeto.data.IValidatorJNIImpl(getValidator_mid0.CallObject(this));
		}
	}
}
