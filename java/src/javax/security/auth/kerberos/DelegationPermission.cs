/*
 * Proxies the Java javax.security.auth.kerberos.DelegationPermission on top of the BasicPermission
 * wrapper. Its constructors either create a new Java permission from one or two strings through
 * cached constructor handles or wrap an existing reference. The four overridden methods call
 * handles resolved on DelegationPermission itself, so equality, hashing, implication checks and
 * collection creation follow the Java class's own rules. The collection result is wrapped as a
 * PermissionCollectionJNIImpl.
 */
namespace javax.security.auth.kerberos {
    public sealed class DelegationPermission : java.security.BasicPermission, java.io.Serializable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod equals_mid0;
        private static readonly Caffeine.Jni.JMethod hashCode_mid1;
        private static readonly Caffeine.Jni.JMethod implies_mid2;
        private static readonly Caffeine.Jni.JMethod newPermissionCollection_mid3;

        static DelegationPermission() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/kerberos/DelegationPermission");
            // The one-string and two-string constructors are told apart only by descriptor, and
            // each C# constructor passes its strings in the same order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
            newPermissionCollection_mid3 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
        }

        public DelegationPermission(java.lang.String arg0) : base(ctor0, new object[] { arg0 }) {
        }

        /// <summary>
        /// Both strings are passed to Java as given, second after first.
        /// </summary>
        public DelegationPermission(java.lang.String arg0, java.lang.String arg1) : base(ctor1, new object[] { arg0, arg1 }) {
        }

        protected DelegationPermission(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public DelegationPermission(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public override bool equals(java.lang.Object arg0) {
            return equals_mid0.CallBoolean(this, new object[] { arg0 });
        }

        public override int hashCode() {
            return hashCode_mid1.CallInt(this, new object[0]);
        }

        /// <summary>
        /// The permission argument goes to Java unchanged, and the Java implementation decides
        /// whether it is implied.
        /// </summary>
        public override bool implies(java.security.Permission arg0) {
            return implies_mid2.CallBoolean(this, new object[] { arg0 });
        }

        /// <summary>
        /// The collection is created in Java and returned as a PermissionCollectionJNIImpl wrapper.
        /// </summary>
        public override java.security.PermissionCollection newPermissionCollection() {
            return new java.security.PermissionCollectionJNIImpl(newPermissionCollection_mid3.CallObject(this, new object[0]));
        }
    }
}
