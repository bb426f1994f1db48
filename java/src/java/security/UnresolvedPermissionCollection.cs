/*
 * Internal JNI binding for java.security.UnresolvedPermissionCollection. It overrides the
 * PermissionCollection members add, elements and implies, and each one forwards to the Java method
 * through a cached handle. Instances are created with the no-argument Java constructor or by
 * wrapping an existing object.
 */
using System;
using Caffeine.Jni;
namespace java.security {
	sealed internal class UnresolvedPermissionCollection : PermissionCollection, java.io.Serializable  {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod add_mid0;
		private static readonly JMethod elements_mid1;
		private static readonly JMethod implies_mid2;
		static UnresolvedPermissionCollection() {
			clazz = JClass.ForName("java/security/UnresolvedPermissionCollection");
			ctor0 = clazz.GetConstructor("()V");
			add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
			elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
			implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
		} // UnresolvedPermissionCollection()
		public UnresolvedPermissionCollection() : base(ctor0)  {
		}
		protected UnresolvedPermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public UnresolvedPermissionCollection(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// The @ prefix escapes add, a contextual keyword in C#, so the member keeps the Java name.
		/// </summary>
		public override void @add(Permission arg0) {
			add_mid0.CallVoid(this, arg0);
		}
		/// <summary>
		/// The Java Enumeration is wrapped in EnumerationJNIImpl, so iterating it makes further JNI
		/// calls.
		/// </summary>
		public override java.util.Enumeration elements() {
				java.util.EnumerationJNIImpl rval = new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this));
				return rval;
		}
		/// <summary>
		/// Returns the Java result unchanged. Whether a permission is implied is decided entirely
		/// on the Java side.
		/// </summary>
		public override bool implies(Permission arg0) {
			bool rval = implies_mid2.CallBoolean(this, arg0);
			return rval;
		}
	} // java.security.UnresolvedPermissionCollection
}
