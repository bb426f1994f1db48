/*
 * Exposes the Java security policy class to .NET code through JNI handles. Policy resolves the
 * Java class and its method handles once, in its static constructor. It keeps getPermissions and
 * refresh abstract and offers the static getPolicy and setPolicy as calls made with no Java
 * receiver. PolicyJNIImpl is the sealed concrete subclass: it wraps an existing Java object and
 * forwards the two abstract methods to it, which lets getPolicy hand back a usable Policy.
 */
namespace javax.security.auth {
    using System;
    using Caffeine.Jni;

    public abstract class Policy : java.lang.Object {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.security.auth.Policy.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static Policy() {
            clazz = JClass.ForName("javax/security/auth/Policy");
            // Handles are found by method name plus JNI descriptor; this descriptor takes a
            // Subject and a CodeSource and returns a PermissionCollection.
            getPermissions_mid0 = clazz.GetMethod("getPermissions", "(Ljavax/security/auth/Subject;Ljava/security/CodeSource;)Ljava/security/PermissionCollection;");
            // The static getPolicy and setPolicy are resolved with GetStaticMethod, which keeps
            // them apart from the instance handles above.
            getPolicy_mid1 = clazz.GetStaticMethod("getPolicy", "()Ljavax/security/auth/Policy;");
            refresh_mid2 = clazz.GetMethod("refresh", "()V");
            setPolicy_mid3 = clazz.GetStaticMethod("setPolicy", "(Ljavax/security/auth/Policy;)V");
        }
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected Policy(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public Policy(JObject other) : base(other) {}

        private static readonly JMethod getPermissions_mid0;
        private static readonly JMethod getPolicy_mid1;
        private static readonly JMethod refresh_mid2;
        private static readonly JMethod setPolicy_mid3;

        public abstract java.security.PermissionCollection getPermissions(Subject arg0, java.security.CodeSource arg1);
        public static Policy getPolicy() {
            // Static calls pass a null receiver, and the returned reference is wrapped in
            // PolicyJNIImpl because Policy itself cannot be instantiated.
            PolicyJNIImpl __ret = new PolicyJNIImpl(getPolicy_mid1.CallObject((JObject)null));
            return __ret;
        }
        public abstract void refresh();
        public static void setPolicy(Policy arg0) {
            // The argument is handed to Java as is, so whatever Java object the given Policy wraps
            // becomes the installed policy.
            setPolicy_mid3.CallVoid((JObject)null, arg0);
        }
    }
    public sealed class PolicyJNIImpl : Policy {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.security.auth.Policy.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static PolicyJNIImpl() {
            // Resolves the same Java class as Policy, so these instance handles apply to any Java
            // policy object this wrapper holds.
            clazz = JClass.ForName("javax/security/auth/Policy");
            getPermissions_mid0 = clazz.GetMethod("getPermissions", "(Ljavax/security/auth/Subject;Ljava/security/CodeSource;)Ljava/security/PermissionCollection;");
            refresh_mid2 = clazz.GetMethod("refresh", "()V");
        }
        public PolicyJNIImpl(JObject other) : base(other) {}

        private static readonly JMethod getPermissions_mid0;
        private static readonly JMethod refresh_mid2;

        public override java.security.PermissionCollection getPermissions(Subject arg0, java.security.CodeSource arg1) {
            // Each call wraps the returned reference in a new PermissionCollectionJNIImpl.
            java.security.PermissionCollectionJNIImpl __ret = new java.security.PermissionCollectionJNIImpl(getPermissions_mid0.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override void refresh() {
            refresh_mid2.CallVoid(this);
        }
    }
}
