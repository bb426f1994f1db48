/*
 * Proxy for a Java router value that holds a boolean. The bool constructor creates the Java object
 * through its (Z)V constructor, and each accessor forwards to that object across JNI.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router
{
	public class ValueBoolean : ValueSimpleTypeBase
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueBoolean");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Z)V"); // public ValueBoolean(boolean arg0)
		private static readonly JMethod getValue_mid0 = clazz.GetMethod("getValue", "()Z");
		private static readonly JMethod equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
		private static readonly JMethod getValueString_mid3 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");

		public ValueBoolean(bool arg0) : base(ctor0, new object[]{arg0})
		{
		}

		protected ValueBoolean(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public ValueBoolean(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public virtual bool getValue()
		{
			return getValue_mid0.CallBoolean(this);
		}
		/// <summary>
		/// Equality and hashing come from the Java object, so two proxies compare equal whenever
		/// their Java objects do.
		/// </summary>
		public override bool equals(global::java.lang.Object arg0)
		{
			return equals_mid1.CallBoolean(this, arg0);
		}
		public override int hashCode()
		{
			return hashCode_mid2.CallInt(this);
		}
		/// <summary>
		/// Overrides the base class's string form with the Java object's own, wrapped in a new
		/// managed String.
		/// </summary>
		public override global::java.lang.String getValueString()
		{
			return new global::java.lang.String(getValueString_mid3.CallObject(this));
		}
	}
}
