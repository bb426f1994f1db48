/*
 * Makes a Java collection of property permissions callable from C# through JNI. It resolves the
 * no-argument constructor and three methods once, and each override forwards to the Java object
 * bound to this proxy.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.util
{
	internal sealed class PropertyPermissionCollection : java.security.PermissionCollection, java.io.Serializable
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JMethod add_mid0;
		static readonly JMethod elements_mid1;
		static readonly JMethod implies_mid2;

		// Constructors ------------------------------------------------
		static PropertyPermissionCollection()
		{
			clazz = JClass.ForName("java/util/PropertyPermissionCollection");
			
			ctor0 = clazz.GetConstructor("()V");
			add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
			// elements returns a Java Enumeration, which is wrapped in EnumerationJNIImpl on
			// return so C# code can use it through the Enumeration interface.
			elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
			implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
			
		}

		public PropertyPermissionCollection() : base(ctor0)
		{
		}
		
		protected PropertyPermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public PropertyPermissionCollection(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		/// <summary>
		/// add is forwarded unchanged, so any rule about which permissions the collection accepts
		/// is enforced in Java, not here.
		/// </summary>
		public override void add(java.security.Permission arg0)
		{
			add_mid0.CallVoid(this, arg0);

		}
		public override Enumeration elements()
		{
			var __return = new EnumerationJNIImpl(elements_mid1.CallObject(this));
			return __return;

		}
		/// <summary>
		/// The permission check runs on the Java side, and only the boolean answer crosses back
		/// through CallBoolean.
		/// </summary>
		public override bool implies(java.security.Permission arg0)
		{
			var __return = implies_mid2.CallBoolean(this, arg0);
			return __return;

		}

	} /* End class PropertyPermissionCollection */

} /* End namespace java.util */
