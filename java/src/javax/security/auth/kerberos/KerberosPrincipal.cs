/*
 * Wraps the Java Kerberos principal class so .NET code can create a principal from a name,
 * optionally with an int name type, and read back its name, realm and type. The static constructor
 * first sets the six name-type codes, then resolves the Java class, both constructors and six
 * method handles. Every instance method forwards to the Java object through one of those handles.
 * String results come back as new java.lang.String wrappers, while int and bool results are
 * returned unchanged.
 */
namespace javax.security.auth.kerberos {
    using System;
    using Caffeine.Jni;

    public sealed class KerberosPrincipal : java.lang.Object, java.security.Principal, java.io.Serializable {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.security.auth.kerberos.KerberosPrincipal.</summary>
        public static JClass JClass { get { return clazz; } }
 
        public static readonly int KRB_NT_UNKNOWN;
        public static readonly int KRB_NT_PRINCIPAL;
        public static readonly int KRB_NT_SRV_INST;
        public static readonly int KRB_NT_SRV_HST;
        public static readonly int KRB_NT_SRV_XHST;
        public static readonly int KRB_NT_UID;
        static KerberosPrincipal() {
            // The codes run from 0 to 5 in declaration order; for example, KRB_NT_SRV_HST is 3.
            // Because they are static readonly rather than const, callers read them at run time
            // instead of compiling the numbers in.
            KRB_NT_UNKNOWN = 0;
            KRB_NT_PRINCIPAL = 1;
            KRB_NT_SRV_INST = 2;
            KRB_NT_SRV_HST = 3;
            KRB_NT_SRV_XHST = 4;
            KRB_NT_UID = 5;
            clazz = JClass.ForName("javax/security/auth/kerberos/KerberosPrincipal");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // The descriptor takes a String and an int, which matches the two-argument C#
            // constructor that passes arg0 and arg1 in that order.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;I)V");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            getRealm_mid1 = clazz.GetMethod("getRealm", "()Ljava/lang/String;");
            getNameType_mid2 = clazz.GetMethod("getNameType", "()I");
            equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
        }
        /// <summary>Construct a new KerberosPrincipal.</summary>
        public KerberosPrincipal(java.lang.String arg0) : base(ctor0, arg0) {}
        /// <summary>Construct a new KerberosPrincipal.</summary>
        public KerberosPrincipal(java.lang.String arg0, int arg1) : base(ctor1, arg0, arg1) {}
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected KerberosPrincipal(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public KerberosPrincipal(JObject other) : base(other) {}

        static private readonly JConstructor ctor0;
        static private readonly JConstructor ctor1;

        private static readonly JMethod getName_mid0;
        private static readonly JMethod getRealm_mid1;
        private static readonly JMethod getNameType_mid2;
        private static readonly JMethod equals_mid3;
        private static readonly JMethod toString_mid4;
        private static readonly JMethod hashCode_mid5;

        public java.lang.String getName() {
            // Each call builds a fresh String wrapper around the reference Java returns, so two
            // calls give two distinct wrapper objects.
            java.lang.String __ret = new java.lang.String(getName_mid0.CallObject(this));
            return __ret;
        }
        public java.lang.String getRealm() {
            java.lang.String __ret = new java.lang.String(getRealm_mid1.CallObject(this));
            return __ret;
        }
        public int getNameType() {
            // The name type is read straight from Java as an int, with no wrapping; it can be
            // compared with the KRB_NT codes above.
            int __ret = getNameType_mid2.CallInt(this);
            return __ret;
        }
        public override bool equals(java.lang.Object arg0) {
            // Equality, text and hash code are all decided by the Java object, so the arguments
            // and results follow Java's own rules for this principal.
            bool __ret = equals_mid3.CallBoolean(this, arg0);
            return __ret;
        }
        public override java.lang.String toString() {
            java.lang.String __ret = new java.lang.String(toString_mid4.CallObject(this));
            return __ret;
        }
        public override int hashCode() {
            int __ret = hashCode_mid5.CallInt(this);
            return __ret;
        }
    }
}
