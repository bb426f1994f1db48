/*
 * Proxy for the Java TaskParameters map, a HashMap subclass whose Java class lives in the tasks
 * package. Its constructors create an empty map, copy another TaskParameters on the Java side, or
 * wrap an existing reference. The two typed get overloads forward to Java and wrap the result.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.scaleupgrader
{
	public class TaskParameters : java.util.HashMap
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/scaleupgrader/tasks/TaskParameters");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V"); // public TaskParameters()
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Lcom/dormeto/scaleupgrader/tasks/TaskParameters;)V"); // public TaskParameters(TaskParameters arg0)
		private static readonly JMethod get_mid0 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/Integer;)Ljava/lang/Integer;");
		private static readonly JMethod get_mid1 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");

		public TaskParameters() : base(ctor0, new object[]{})
		{
		}

		public TaskParameters(com.dormeto.scaleupgrader.TaskParameters arg0) : base(ctor1, new object[]{arg0})
		{
		}

		protected TaskParameters(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public TaskParameters(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// Chosen over the String overload when the second argument's static type is Integer, and
		/// the Integer result is wrapped in a new Integer proxy.
		/// </summary>
		public virtual global::java.lang.Integer get(global::java.lang.String arg0, global::java.lang.Integer arg1)
		{
			return new global::java.lang.Integer(get_mid0.CallObject(this, arg0, arg1));
		}
		public virtual global::java.lang.String get(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			return new global::java.lang.String(get_mid1.CallObject(this, arg0, arg1));
		}
	}
}
