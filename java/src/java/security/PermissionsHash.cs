/*
 * Holds two wrappers over Java permission collections: an internal one bound to
 * java/security/PermissionsHash and a public one bound to the abstract
 * java/security/PermissionCollection. Both resolve add, elements and implies by the same
 * descriptors and forward each call to the wrapped Java object. Both wrap the returned Enumeration
 * in EnumerationJNIImpl. Because the handles of PermissionCollectionJNIImpl come from the abstract
 * class, its calls dispatch to whatever subclass the Java object really is.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.util;
namespace java.security {
    internal sealed class PermissionsHash : PermissionCollection, Serializable {
        private static readonly JClass clazz;
        private static readonly JMethod add_mid0;
        private static readonly JMethod elements_mid1;
        private static readonly JMethod implies_mid2;
        static PermissionsHash() {
            clazz = JClass.ForName("java/security/PermissionsHash");
            add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
            elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
        }
        protected PermissionsHash(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public PermissionsHash(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public override void add(Permission arg0) {
            add_mid0.CallVoid(this, arg0);
        }
        /// <summary>
        /// Each call asks Java for a new Enumeration and wraps it, because the C# side keeps no
        /// copy of the permissions.
        /// </summary>
        public override Enumeration elements() {
            Enumeration ret = new EnumerationJNIImpl(elements_mid1.CallObject(this));
            return ret;
        }
        /// <summary>
        /// The answer comes from implies on the wrapped Java collection, and nothing is checked in
        /// C#.
        /// </summary>
        public override bool implies(Permission arg0) {
            bool ret = implies_mid2.CallBoolean(this, arg0);
            return ret;
        }
    }
    public sealed class PermissionCollectionJNIImpl : PermissionCollection {
        private static readonly JClass clazz;
        private static readonly JMethod add_mid0;
        private static readonly JMethod elements_mid1;
        private static readonly JMethod implies_mid2;
        static PermissionCollectionJNIImpl() {
            clazz = JClass.ForName("java/security/PermissionCollection");
            add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
            elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
        }
        /// <summary>
        /// This is the only constructor, so the wrapper can adopt an existing collection but cannot
        /// create one. Unlike PermissionsHash, it exposes no JClass property.
        /// </summary>
        public PermissionCollectionJNIImpl(JObject other) : base(other) { }
        public override void add(Permission arg0) {
            add_mid0.CallVoid(this, arg0);
        }
        public override Enumeration elements() {
            Enumeration ret = new EnumerationJNIImpl(elements_mid1.CallObject(this));
            return ret;
        }
        public override bool implies(Permission arg0) {
            bool ret = implies_mid2.CallBoolean(this, arg0);
            return ret;
        }
    }
}
