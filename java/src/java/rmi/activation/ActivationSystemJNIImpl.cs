/*
 * Wraps a Java object that implements the ActivationSystem interface and forwards every call to it
 * through JNI. The static constructor looks up the interface class and all method IDs once, and
 * every instance method then makes a single call on the wrapped reference. Calls that return an
 * object wrap the result in a new .NET wrapper. Interface-typed results use the matching JNIImpl
 * adapter, and class-typed results use the class's JObject constructor.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.activation
{
	/// <summary>
	/// Adapter for Java objects implementing ActivationSystem, such as those returned by
	/// ActivationGroupID.getSystem.
	/// </summary>
	public sealed class ActivationSystemJNIImpl : java.lang.Object, ActivationSystem, Remote
	{
		/// <summary>
		/// The method IDs are looked up on the interface class, not on a concrete class, so any
		/// Java object that implements ActivationSystem can be wrapped.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// Set in the static constructor rather than read from the Java class, so it will not
		/// follow any change on the Java side.
		/// </summary>
		public static readonly int SYSTEM_PORT;
		/// <summary>
		/// Each field holds one method ID, filled once in the static constructor and never changed.
		/// The numeric suffix only keeps the fields apart and follows the order of the lookups
		/// below.
		/// </summary>
		private static readonly JMethod shutdown_mid0;
		private static readonly JMethod registerObject_mid1;
		private static readonly JMethod unregisterObject_mid2;
		private static readonly JMethod activeGroup_mid3;
		private static readonly JMethod getActivationDesc_mid4;
		private static readonly JMethod getActivationGroupDesc_mid5;
		private static readonly JMethod registerGroup_mid6;
		private static readonly JMethod setActivationDesc_mid7;
		private static readonly JMethod setActivationGroupDesc_mid8;
		private static readonly JMethod unregisterGroup_mid9;
	
		static ActivationSystemJNIImpl()
		{
			// If the class lookup or any GetMethod below fails, type initialization fails and
			// every member of this type becomes unusable.
			SYSTEM_PORT = 1098;
			clazz = JClass.ForName("java/rmi/activation/ActivationSystem");
			shutdown_mid0 = clazz.GetMethod("shutdown", "()V");
			registerObject_mid1 = clazz.GetMethod("registerObject", "(Ljava/rmi/activation/ActivationDesc;)Ljava/rmi/activation/ActivationID;");
			unregisterObject_mid2 = clazz.GetMethod("unregisterObject", "(Ljava/rmi/activation/ActivationID;)V");
			activeGroup_mid3 = clazz.GetMethod("activeGroup", "(Ljava/rmi/activation/ActivationGroupID;Ljava/rmi/activation/ActivationInstantiator;J)Ljava/rmi/activation/ActivationMonitor;");
			getActivationDesc_mid4 = clazz.GetMethod("getActivationDesc", "(Ljava/rmi/activation/ActivationID;)Ljava/rmi/activation/ActivationDesc;");
			getActivationGroupDesc_mid5 = clazz.GetMethod("getActivationGroupDesc", "(Ljava/rmi/activation/ActivationGroupID;)Ljava/rmi/activation/ActivationGroupDesc;");
			registerGroup_mid6 = clazz.GetMethod("registerGroup", "(Ljava/rmi/activation/ActivationGroupDesc;)Ljava/rmi/activation/ActivationGroupID;");
			setActivationDesc_mid7 = clazz.GetMethod("setActivationDesc", "(Ljava/rmi/activation/ActivationID;Ljava/rmi/activation/ActivationDesc;)Ljava/rmi/activation/ActivationDesc;");
			setActivationGroupDesc_mid8 = clazz.GetMethod("setActivationGroupDesc", "(Ljava/rmi/activation/ActivationGroupID;Ljava/rmi/activation/ActivationGroupDesc;)Ljava/rmi/activation/ActivationGroupDesc;");
			unregisterGroup_mid9 = clazz.GetMethod("unregisterGroup", "(Ljava/rmi/activation/ActivationGroupID;)V");
		}
		
		/// <summary>
		/// This is the only constructor, so an instance can only come from adopting an existing
		/// reference, such as the one ActivationGroupID.getSystem receives.
		/// </summary>
		public ActivationSystemJNIImpl(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public void shutdown()
		{
			shutdown_mid0.CallVoid(this);
		}

		public ActivationID registerObject(ActivationDesc arg0)
		{
			// Each call builds a new wrapper around the returned reference, so two calls that
			// reach the same Java ID produce two distinct .NET objects.
			ActivationID _result = new ActivationID(registerObject_mid1.CallObject(this, arg0));
			return _result;
		}

		public void unregisterObject(ActivationID arg0)
		{
			unregisterObject_mid2.CallVoid(this, arg0);
		}

		/// <summary>
		/// The long maps to the Java long (J) parameter. The interface return type is backed by the
		/// JNI adapter, since the interface cannot be instantiated.
		/// </summary>
		public ActivationMonitor activeGroup(ActivationGroupID arg0, ActivationInstantiator arg1, long arg2)
		{
			ActivationMonitorJNIImpl _result = new ActivationMonitorJNIImpl(activeGroup_mid3.CallObject(this, arg0, arg1, arg2));
			return _result;
		}

		public ActivationDesc getActivationDesc(ActivationID arg0)
		{
			ActivationDesc _result = new ActivationDesc(getActivationDesc_mid4.CallObject(this, arg0));
			return _result;
		}

		public ActivationGroupDesc getActivationGroupDesc(ActivationGroupID arg0)
		{
			ActivationGroupDesc _result = new ActivationGroupDesc(getActivationGroupDesc_mid5.CallObject(this, arg0));
			return _result;
		}

		public ActivationGroupID registerGroup(ActivationGroupDesc arg0)
		{
			// Comparing the returned ID with another means calling its Java-backed equals, because
			// .NET Equals is not overridden for ActivationGroupID.
			ActivationGroupID _result = new ActivationGroupID(registerGroup_mid6.CallObject(this, arg0));
			return _result;
		}

		/// <summary>
		/// Returns the descriptor produced by the Java call, wrapped in a new instance.
		/// </summary>
		public ActivationDesc setActivationDesc(ActivationID arg0, ActivationDesc arg1)
		{
			ActivationDesc _result = new ActivationDesc(setActivationDesc_mid7.CallObject(this, arg0, arg1));
			return _result;
		}

		public ActivationGroupDesc setActivationGroupDesc(ActivationGroupID arg0, ActivationGroupDesc arg1)
		{
			// This works like setActivationDesc, but for group descriptors keyed by a group ID.
			ActivationGroupDesc _result = new ActivationGroupDesc(setActivationGroupDesc_mid8.CallObject(this, arg0, arg1));
			return _result;
		}

		public void unregisterGroup(ActivationGroupID arg0)
		{
			unregisterGroup_mid9.CallVoid(this, arg0);
		}
	}
}
