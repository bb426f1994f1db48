/*
 * Mirrors java/security/AllPermission for C#. The static constructor resolves the class, two
 * constructors and five methods once, and every instance member then forwards to the Java object
 * through those cached handles. Results come back as primitives or in new C# wrappers, and the
 * class keeps no instance state of its own beyond the wrapped reference.
 */
using Caffeine.Jni;

namespace java.security {

    
    public sealed class AllPermission : Permission {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JConstructor ctor1;
        
        
        private static readonly JMethod equals_mid0;
        
        
        private static readonly JMethod hashCode_mid1;
        
        
        private static readonly JMethod getActions_mid2;
        
        
        private static readonly JMethod implies_mid3;
        
        
        private static readonly JMethod newPermissionCollection_mid4;
        
        
        /// <summary>
        /// Runs once, before the first use of the type. The name and descriptor strings must match
        /// the Java class exactly for each lookup to find its target.
        /// </summary>
        static AllPermission() {
            clazz = JClass.ForName("java/security/AllPermission");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
            getActions_mid2 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
            implies_mid3 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
            newPermissionCollection_mid4 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
        }
        
        public AllPermission() : 
                base(ctor0) {
        }
        
        /// <summary>
        /// Both strings are passed by position to the Java (String, String) constructor matched by
        /// ctor1.
        /// </summary>
        public AllPermission(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor1, arg0, arg1) {
        }
        
        protected AllPermission(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public AllPermission(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public override bool equals(java.lang.Object arg0) {
            return equals_mid0.CallBoolean(this, arg0);
        }
        
        public override int hashCode() {
            return hashCode_mid1.CallInt(this);
        }
        
        public override java.lang.String getActions() {
            return new java.lang.String(getActions_mid2.CallObject(this));
        }
        
        public override bool implies(Permission arg0) {
            // The permission check itself runs in Java, and only the boolean result comes back.
            return implies_mid3.CallBoolean(this, arg0);
        }
        
        public override PermissionCollection newPermissionCollection() {
            // Each call wraps the returned Java collection in a new PermissionCollectionJNIImpl.
            return new PermissionCollectionJNIImpl(newPermissionCollection_mid4.CallObject(this));
        }
    }
}
