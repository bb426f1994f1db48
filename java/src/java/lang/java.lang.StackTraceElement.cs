/*
 * Exposes a Java StackTraceElement to managed code. Each accessor calls the matching Java method
 * on the wrapped object through a handle resolved once in the static fields. Object results are
 * wrapped in a new String, while int and bool results are returned directly. The equals, hashCode
 * and toString overrides also forward to Java, so comparison and text follow the Java object's own
 * behaviour.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
	public sealed class StackTraceElement : Object, java.io.Serializable
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/StackTraceElement");
		/// <summary>
		/// This signature takes three strings and an int and returns void, and the public
		/// constructor builds its argument array in that same order.
		/// </summary>
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;I)V");
		private static readonly JMethod getClassName_mid0 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
		private static readonly JMethod getFileName_mid1 = clazz.GetMethod("getFileName", "()Ljava/lang/String;");
		private static readonly JMethod getLineNumber_mid2 = clazz.GetMethod("getLineNumber", "()I");
		private static readonly JMethod getMethodName_mid3 = clazz.GetMethod("getMethodName", "()Ljava/lang/String;");
		private static readonly JMethod isNativeMethod_mid4 = clazz.GetMethod("isNativeMethod", "()Z");
		private static readonly JMethod equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
		/// <summary>
		/// The int line number is boxed into the object array, and the element order must follow
		/// ctor0's signature.
		/// </summary>
		public StackTraceElement(String arg0, String arg1, String arg2, int arg3) : base (ctor0, new object[]{arg0,(object)arg1,arg2,(object)arg3}) {}
		protected StackTraceElement(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public StackTraceElement(Caffeine.Jni.JObject other) : base(other) {}
		public String getClassName()
		{
			String temp = new String(getClassName_mid0.CallObject(this));
			return temp;
		}
		public String getFileName()
		{
			String temp = new String(getFileName_mid1.CallObject(this));
			return temp;
		}
		public int getLineNumber()
		{
			int temp = getLineNumber_mid2.CallInt(this);
			return temp;
		}
		public String getMethodName()
		{
			String temp = new String(getMethodName_mid3.CallObject(this));
			return temp;
		}
		public bool isNativeMethod()
		{
			bool temp = isNativeMethod_mid4.CallBoolean(this);
			return temp;
		}
		/// <summary>
		/// Equality is decided on the Java side, with the argument passed through as a Java object.
		/// </summary>
		public override bool equals(Object arg0)
		{
			bool temp = equals_mid5.CallBoolean(this,arg0);
			return temp;
		}
		public override String toString()
		{
			String temp = new String(toString_mid6.CallObject(this));
			return temp;
		}
		public override int hashCode()
		{
			int temp = hashCode_mid7.CallInt(this);
			return temp;
		}
	}
}
