/*
 * Lets .NET code call clean and dirty on any Java object that implements java.rmi.dgc.DGC. The
 * method IDs are resolved on the DGC interface itself, so they work for whichever implementing
 * object this wrapper holds.
 */
namespace java.rmi.dgc
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public sealed class DGCJNIImpl : java.lang.Object, DGC, Remote
	{
		private static readonly JClass clazz;

		static DGCJNIImpl()
		{
			clazz = JClass.ForName("java/rmi/dgc/DGC");
			clean_mid0 = clazz.GetMethod("clean", "([Ljava/rmi/server/ObjID;JLjava/rmi/dgc/VMID;Z)V");
			dirty_mid1 = clazz.GetMethod("dirty", "([Ljava/rmi/server/ObjID;JLjava/rmi/dgc/Lease;)Ljava/rmi/dgc/Lease;");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JMethod clean_mid0;
		public void clean (java.rmi.server.ObjID[] arg0, long arg1, VMID arg2, bool arg3 )
		{
			clean_mid0.CallVoid(this, arg0, arg1, arg2, arg3);
		}

		private static readonly JMethod dirty_mid1;
		public Lease dirty (java.rmi.server.ObjID[] arg0, long arg1, Lease arg2 )
		{
			// The long argument matches the J in the descriptor. The returned Java Lease reference
			// is wrapped in a new Lease proxy.
			Lease __result = new Lease(dirty_mid1.CallObject(this, arg0, arg1, arg2));
			return __result;
		}
		public DGCJNIImpl(JObject other) : 
			base(other)
		{
		}
	}
}
