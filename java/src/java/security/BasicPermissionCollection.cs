/*
 * Binds a C# type to the Java class java/security/BasicPermissionCollection through JNI. The
 * static constructor resolves the class and the handles for one constructor and three methods
 * once, and each instance member then forwards its call to the matching handle with this object as
 * the target. It fills in the three abstract members of PermissionCollection, so code holding the
 * base type reaches the Java implementations.
 */
using System;
using Caffeine.Jni;
namespace java.security
{

    // ==================================================================
    // BasicPermissionCollection
    // ==================================================================
    internal sealed partial class BasicPermissionCollection : PermissionCollection, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod add_mid0;
        private static readonly JMethod elements_mid1;
        private static readonly JMethod implies_mid2;

        static BasicPermissionCollection()
        {
            // The class is resolved first because every later lookup is made on clazz.
            clazz = JClass.ForName("java/security/BasicPermissionCollection");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Class;)V");
            add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
            elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
        }

        /// <summary>
        /// C# runs the static constructor before this one, so ctor0 is already set when it is
        /// handed to the base.
        /// </summary>
        public BasicPermissionCollection(java.lang.Class arg0) : base(ctor0, arg0)
        {
        }

        protected BasicPermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public BasicPermissionCollection(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public override void add(Permission arg0)
        {
            add_mid0.CallVoid(this, arg0);
        }

        public override java.util.Enumeration elements()
        {
            // The returned reference is wrapped in EnumerationJNIImpl, the concrete type that is
            // handed back as the declared Enumeration.
            java.util.EnumerationJNIImpl result = new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this));
            return result;
        }

        public override bool implies(Permission arg0)
        {
            bool result = implies_mid2.CallBoolean(this, arg0);
            return result;
        }

    }
}
