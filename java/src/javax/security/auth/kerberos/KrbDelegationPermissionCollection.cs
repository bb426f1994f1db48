/*
 * Internal proxy for the Java collection class of the same path, exposed to C# as a
 * PermissionCollection. Its three overrides, add, elements and implies, each forward to a method
 * handle cached in the static constructor; this class adds no instance fields, so it holds only
 * the reference to the Java object.
 */
namespace javax.security.auth.kerberos {
    using Caffeine.Jni;

    internal sealed class KrbDelegationPermissionCollection : java.security.PermissionCollection, java.io.Serializable {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod add_mid0;
        private static readonly JMethod elements_mid1;
        private static readonly JMethod implies_mid2;

        /// <summary>
        /// Gets the JNI type information for <see cref="KrbDelegationPermissionCollection"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public KrbDelegationPermissionCollection() : base(ctor0 ) { }

        /// <summary>
        /// Private rather than protected because the class is sealed; it still accepts any resolved
        /// constructor and argument list.
        /// </summary>
        private KrbDelegationPermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public KrbDelegationPermissionCollection(JObject other) : base(other) { }

        public override void add(java.security.Permission arg0) {
            var args = new object[1];
            args[0] = arg0;
            add_mid0.CallVoid(this, args);
        }

        /// <summary>
        /// Wraps the returned java.util.Enumeration reference in EnumerationJNIImpl.
        /// </summary>
        public override java.util.Enumeration elements() {
            var __rtrn = new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this, new object[0]));
            return __rtrn;
        }

        public override bool implies(java.security.Permission arg0) {
            var args = new object[1];
            args[0] = arg0;
            // The JNI descriptor ends in Z, so CallBoolean returns the Java boolean as a C# bool.
            var __rtrn = implies_mid2.CallBoolean(this, args);
            return __rtrn;
        }

        static KrbDelegationPermissionCollection() {
            clazz = JClass.ForName(@"javax/security/auth/kerberos/KrbDelegationPermissionCollection");
            ctor0 = clazz.GetConstructor(@"()V");
            add_mid0 = clazz.GetMethod(@"add", @"(Ljava/security/Permission;)V");
            elements_mid1 = clazz.GetMethod(@"elements", @"()Ljava/util/Enumeration;");
            implies_mid2 = clazz.GetMethod(@"implies", @"(Ljava/security/Permission;)Z");
        }
    }
}
