/*
 * Drives a Java AllPermissionCollection from .NET. The parameterless constructor creates a new
 * Java instance through the resolved "()V" constructor. add, elements and implies override the
 * PermissionCollection members and forward to the Java methods with this wrapper as target.
 */
namespace java.security
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	internal sealed class AllPermissionCollection : PermissionCollection, java.io.Serializable
	{
		private static readonly JClass clazz;

		static AllPermissionCollection()
		{
			clazz = JClass.ForName("java/security/AllPermissionCollection");
			ctor0 = clazz.GetConstructor("()V");
			add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
			elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
			implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JConstructor ctor0;
		/// <summary>
		/// ctor0 is already assigned when this runs, because C# runs the static constructor before
		/// the first instance constructor.
		/// </summary>
		public AllPermissionCollection() : 
			base(ctor0)
		{
		}

		private static readonly JMethod add_mid0;
		public override void add(Permission arg0 )
		{
			add_mid0.CallVoid(this, arg0);
		}

		private static readonly JMethod elements_mid1;
		public override java.util.Enumeration elements ()
		{
			// The Java Enumeration comes back as an interface reference. It is wrapped in
			// EnumerationJNIImpl to get a concrete proxy.
			java.util.Enumeration __result = new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this));
			return __result;
		}

		private static readonly JMethod implies_mid2;
		public override bool implies(Permission arg0 )
		{
			bool __result = implies_mid2.CallBoolean(this, arg0);
			return __result;
		}
		protected AllPermissionCollection(JConstructor ctr, params object[] args) : 
			base(ctr, args)
		{
		}

		public AllPermissionCollection(JObject other) : 
			base(other)
		{
		}
	}
}
