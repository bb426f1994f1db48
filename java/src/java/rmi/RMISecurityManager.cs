/*
 * Wraps java.rmi.RMISecurityManager; it inherits every check method and adds only its own class
 * and constructor handles.
 */
using Caffeine.Jni;

namespace java.rmi
{
	public class RMISecurityManager : java.lang.SecurityManager
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
	
		static RMISecurityManager()
		{
			clazz = JClass.ForName("java/rmi/RMISecurityManager");
			ctor0 = clazz.GetConstructor("()V");
		}
		
		/// <summary>
		/// Gives the base this class's constructor handle, so the Java object created is an
		/// RMISecurityManager.
		/// </summary>
		public RMISecurityManager() :  base(ctor0)
		{
		}
		
		protected RMISecurityManager(JConstructor ctr, params object[] args) :  base(ctr, args)
		{
		}
	
		public RMISecurityManager(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
	}
}
