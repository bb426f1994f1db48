/*
 * Wraps a Java SerialCallbackContext object. Managed code can create one from an object and its
 * stream class descriptor, read both back, and call setUsed. Each call goes through a method
 * handle that is looked up once, when the type initializes.
 */
using System;
using Caffeine.Jni;
namespace java.io
{

	internal sealed class SerialCallbackContext : java.lang.Object
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		/// <summary>
		/// Static initializers run in textual order, so this class lookup must stay above the
		/// constructor and method handles that are resolved from it.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/io/SerialCallbackContext");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/io/ObjectStreamClass;)V");
		private static readonly JMethod getDesc_mid0 = clazz.GetMethod("getDesc", "()Ljava/io/ObjectStreamClass;");
		private static readonly JMethod getObj_mid1 = clazz.GetMethod("getObj", "()Ljava/lang/Object;");
		private static readonly JMethod setUsed_mid2 = clazz.GetMethod("setUsed", "()V");
		public SerialCallbackContext(java.lang.Object arg0, ObjectStreamClass arg1) : base (ctor0, new object[]{arg0,arg1}) {}
		protected SerialCallbackContext(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public SerialCallbackContext(Caffeine.Jni.JObject other) : base(other) {}
		public ObjectStreamClass getDesc()
		{
			ObjectStreamClass temp = new ObjectStreamClass(getDesc_mid0.CallObject(this));
			return temp;
		}
		public java.lang.Object getObj()
		{
			java.lang.Object temp = new java.lang.Object(getObj_mid1.CallObject(this));
			return temp;
		}
		public void setUsed()
		{
			setUsed_mid2.CallVoid(this);
		}
	}
}
