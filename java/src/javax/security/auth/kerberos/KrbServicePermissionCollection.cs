/*
 * Wraps a Java permission collection holding Kerberos service permissions. add, elements and
 * implies override the PermissionCollection wrapper and forward to Java methods resolved in the
 * static constructor. Membership and implication are therefore decided entirely by the Java
 * object. The class is internal and sealed.
 */
using System;
using Caffeine.Jni;


namespace javax.security.auth.kerberos {
internal sealed class KrbServicePermissionCollection : java.security.PermissionCollection, java.io.Serializable {
    private static readonly JClass clazz;

    static KrbServicePermissionCollection() {
        clazz = JClass.ForName("javax/security/auth/kerberos/KrbServicePermissionCollection");
        ctor0 = clazz.GetConstructor("()V");
        add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
        elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
        implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
    }

    private static readonly JConstructor ctor0;
    public KrbServicePermissionCollection()
        : base(ctor0)
    {
    }

    protected KrbServicePermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public KrbServicePermissionCollection(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod add_mid0;
    public override void add(java.security.Permission arg0)
    {
        add_mid0.CallVoid(this, arg0);
    }

    private static readonly JMethod elements_mid1;
    public override java.util.Enumeration elements()
    {
        // Enumeration is an interface, so the returned reference is wrapped in its JNI
        // implementation class rather than built directly.
        java.util.Enumeration __ret = new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this));
        return __ret;
    }

    private static readonly JMethod implies_mid2;
    public override bool implies(java.security.Permission arg0)
    {
        // The Java boolean result is returned as is, with no C# logic added.
        bool __ret = implies_mid2.CallBoolean(this, arg0);
        return __ret;
    }

}

}
