/*
 * Exposes java.net.SocketPermission to C#. The static constructor runs once, before the type is
 * first used, and resolves the Java class, one constructor handle and five method handles. Each of
 * the five overriding methods then invokes its Java counterpart with this as the receiver. Boolean
 * and int results come back as they are, while the action string and the permission collection are
 * wrapped in C# types.
 */
namespace java.net {
	public sealed class SocketPermission : java.security.Permission, java.io.Serializable {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor_mid0;
		private static readonly Caffeine.Jni.JMethod equals_mid0;
		private static readonly Caffeine.Jni.JMethod hashCode_mid1;
		private static readonly Caffeine.Jni.JMethod getActions_mid2;
		private static readonly Caffeine.Jni.JMethod implies_mid3;
		private static readonly Caffeine.Jni.JMethod newPermissionCollection_mid4;
		static SocketPermission()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/net/SocketPermission");
			// The descriptor lists two String parameters and a void return, so the public
			// constructor must pass exactly {arg0, arg1}, in that order.
			ctor_mid0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
			getActions_mid2 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
			implies_mid3 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
			newPermissionCollection_mid4 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
		}
		public SocketPermission(java.lang.String arg0, java.lang.String arg1) : base(ctor_mid0, new object[] { arg0, arg1 })
		{
		}
		protected SocketPermission(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		/// <summary>
		/// Takes an existing Java-side reference rather than a constructor handle and arguments.
		/// </summary>
		public SocketPermission(Caffeine.Jni.JObject other) : base(other)
		{
		}
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		public override bool equals(java.lang.Object arg0)
		{
			return equals_mid0.CallBoolean(this, new object[] { arg0 });
		}
		public override int hashCode()
		{
			return hashCode_mid1.CallInt(this, new object[0]);
		}
		public override java.lang.String getActions()
		{
			return new java.lang.String(getActions_mid2.CallObject(this, new object[0]));
		}
		public override bool implies(java.security.Permission arg0)
		{
			return implies_mid3.CallBoolean(this, new object[] { arg0 });
		}
		/// <summary>
		/// The Java collection is wrapped in PermissionCollectionJNIImpl so it can be returned as
		/// the declared PermissionCollection type.
		/// </summary>
		public override java.security.PermissionCollection newPermissionCollection()
		{
			return new java.security.PermissionCollectionJNIImpl(newPermissionCollection_mid4.CallObject(this, new object[0]));
		}
	}
}
