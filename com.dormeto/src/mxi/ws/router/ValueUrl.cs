/*
 * Proxy for a Java router value that holds a java.net.URL. The URL constructor creates the Java
 * object, the JObject constructor wraps an existing one, and each method forwards across JNI.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router
{
	public class ValueUrl : global::com.dormeto.mxi.ws.router.Value
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueUrl");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/net/URL;)V"); // public ValueUrl(java.net.URL arg0)
		private static readonly JMethod getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/net/URL;");
		private static readonly JMethod equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid3 = clazz.GetMethod("hashCode", "()I");

		public ValueUrl(java.net.URL arg0) : base(ctor0, new object[]{arg0})
		{
		}

		protected ValueUrl(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public ValueUrl(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public virtual global::java.net.URL getValue()
		{
			// Each call wraps the returned reference in a new URL proxy, so repeated calls give
			// distinct managed objects.
			return new global::java.net.URL(getValue_mid0.CallObject(this));
		}
		/// <summary>
		/// equals, toString and hashCode all dispatch to the Java class, so comparison and text
		/// follow the Java implementation.
		/// </summary>
		public override bool equals(global::java.lang.Object arg0)
		{
			return equals_mid1.CallBoolean(this, arg0);
		}
		public override global::java.lang.String toString()
		{
			return new global::java.lang.String(toString_mid2.CallObject(this));
		}
		public override int hashCode()
		{
			return hashCode_mid3.CallInt(this);
		}
	}
}
