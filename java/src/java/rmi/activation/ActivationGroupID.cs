/*
 * Wraps java.rmi.activation.ActivationGroupID, either created from an activation system or
 * wrapping an existing Java instance. getSystem, equals and hashCode each forward to the Java
 * method of the same name. getSystem wraps its result in a new ActivationSystemJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.activation
{
	public class ActivationGroupID : java.lang.Object, java.io.Serializable
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getSystem_mid0;
		private static readonly JMethod equals_mid1;
		private static readonly JMethod hashCode_mid2;
	
		static ActivationGroupID()
		{
			clazz = JClass.ForName("java/rmi/activation/ActivationGroupID");
			ctor0 = clazz.GetConstructor("(Ljava/rmi/activation/ActivationSystem;)V");
			getSystem_mid0 = clazz.GetMethod("getSystem", "()Ljava/rmi/activation/ActivationSystem;");
			equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
		}
		
		/// <summary>
		/// The activation system is the only argument passed to the Java constructor.
		/// </summary>
		public ActivationGroupID(ActivationSystem arg0) :  base(ctor0, arg0)
		{
		}
		
		protected ActivationGroupID(JConstructor ctr, params object[] args) :  base(ctr, args)
		{
		}
	
		public ActivationGroupID(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public virtual ActivationSystem getSystem()
		{
			ActivationSystemJNIImpl _result = new ActivationSystemJNIImpl(getSystem_mid0.CallObject(this));
			return _result;
		}

		/// <summary>
		/// equals and hashCode both defer to the Java object, so C# callers get the same answers as
		/// Java code comparing these IDs.
		/// </summary>
		public override bool equals(java.lang.Object arg0)
		{
			bool _result = equals_mid1.CallBoolean(this, arg0);
			return _result;
		}

		public override int hashCode()
		{
			int _result = hashCode_mid2.CallInt(this);
			return _result;
		}
	}
}
