/*
 * Proxies an existing Java object through the Java ACL Owner interface. Three method IDs are
 * resolved once. Each C# method passes its principals to the Java call and returns the Java
 * boolean result unchanged.
 */
using Caffeine.Jni;
using System;

namespace java.security.acl {
	public sealed class OwnerJNIImpl : java.lang.Object, Owner {
		private static readonly JClass clazz;
		private static readonly JMethod isOwner_mid0;
		private static readonly JMethod addOwner_mid1;
		private static readonly JMethod deleteOwner_mid2;

		static OwnerJNIImpl() {
			clazz = JClass.ForName("java/security/acl/Owner");
			isOwner_mid0 = clazz.GetMethod("isOwner", "(Ljava/security/Principal;)Z");
			addOwner_mid1 = clazz.GetMethod("addOwner", "(Ljava/security/Principal;Ljava/security/Principal;)Z");
			deleteOwner_mid2 = clazz.GetMethod("deleteOwner", "(Ljava/security/Principal;Ljava/security/Principal;)Z");
		}
		public OwnerJNIImpl(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public bool isOwner(Principal arg0) {
			bool res = isOwner_mid0.CallBoolean(this, arg0);
			return res;
		}
		public bool addOwner(Principal arg0, Principal arg1) {
			// The two principals are positional, so swapping them changes which one Java receives
			// as the first argument.
			bool res = addOwner_mid1.CallBoolean(this, arg0, arg1);
			return res;
		}
		public bool deleteOwner(Principal arg0, Principal arg1) {
			bool res = deleteOwner_mid2.CallBoolean(this, arg0, arg1);
			return res;
		}
	}
}
