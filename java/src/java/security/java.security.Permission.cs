/*
 * Exposes a Java java/security/Permission object to .NET by overriding getActions, implies, equals
 * and hashCode so that each forwards through JNI to the wrapped Java object. The static
 * constructor resolves the method IDs once, and every call reuses them.
 */
#pragma warning disable 1591

namespace java.security
{
	[global::Caffeine.Jni.NameMap("java/security/Permission")]
	public sealed partial class PermissionJNIImpl : Permission
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod getActions_mid1;
		private static readonly global::Caffeine.Jni.JMethod implies_mid2;
		private static readonly global::Caffeine.Jni.JMethod equals_mid5;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid7;

		static PermissionJNIImpl() {
			 clazz = global::Caffeine.Jni.JClass.ForName("java/security/Permission");

			 getActions_mid1 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
			 implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
			 equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			 hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
		}

		public PermissionJNIImpl (global::Caffeine.Jni.JObject other) : base (other) {}

		public override global::java.lang.String getActions()
		{
			return new global::java.lang.String(getActions_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}

		/// <summary>
		/// The argument goes to Java unchanged, so the result follows the Java permission's own
		/// implies rules.
		/// </summary>
		public override bool implies(global::java.security.Permission arg0)
		{
			return implies_mid2.CallBoolean((global::Caffeine.Jni.JObject)this, arg0);
		}

		/// <summary>
		/// Both equality and the hash code come from the Java object, so wrappers that compare
		/// equal here also return matching hashes.
		/// </summary>
		public override bool equals(global::java.lang.Object arg0)
		{
			return equals_mid5.CallBoolean((global::Caffeine.Jni.JObject)this, arg0);
		}

		public override int hashCode()
		{
			return hashCode_mid7.CallInt((global::Caffeine.Jni.JObject)this);
		}
	}
}
