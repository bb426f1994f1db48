/*
 * Exposes the Java class java.security.IdentityScope to C# through JNI. The static constructor
 * resolves the class once, then looks up two constructors and nine methods by name and JNI type
 * descriptor. Instance members call through those IDs with this as the target, while
 * getSystemScope passes null because it is static in Java. Returned object references are wrapped
 * in C# classes such as IdentityJNIImpl and IdentityScopeJNIImpl. The abstract members have no
 * body here, so a subclass must supply them.
 */
using java.security;
using Caffeine.Jni;
using java.lang;
using java.io;

namespace java.security {
    public abstract class IdentityScope : Identity {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;

        static readonly JMethod size_mid0;
        static readonly JMethod getIdentity_mid1;
        static readonly JMethod getIdentity_mid2;
        static readonly JMethod getIdentity_mid3;
        static readonly JMethod addIdentity_mid4;
        static readonly JMethod getSystemScope_mid5;
        static readonly JMethod identities_mid6;
        static readonly JMethod removeIdentity_mid7;
        static readonly JMethod toString_mid8;

        /// <summary>
        /// Runs once, before the type is first used, so every ID below is set before any
        /// constructor or method reads it. Each descriptor must match the Java signature exactly:
        /// for example, (Ljava/lang/String;)V means one String argument and a void return.
        /// </summary>
        static IdentityScope() {
            clazz = JClass.ForName("java/security/IdentityScope");

            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/security/IdentityScope;)V");

            size_mid0 = clazz.GetMethod("size", "()I");
            getIdentity_mid1 = clazz.GetMethod("getIdentity", "(Ljava/security/PublicKey;)Ljava/security/Identity;");
            getIdentity_mid2 = clazz.GetMethod("getIdentity", "(Ljava/security/Principal;)Ljava/security/Identity;");
            getIdentity_mid3 = clazz.GetMethod("getIdentity", "(Ljava/lang/String;)Ljava/security/Identity;");
            addIdentity_mid4 = clazz.GetMethod("addIdentity", "(Ljava/security/Identity;)V");
            // getSystemScope is static on the Java side, so it is looked up with GetStaticMethod
            // rather than GetMethod.
            getSystemScope_mid5 = clazz.GetStaticMethod("getSystemScope", "()Ljava/security/IdentityScope;");
            identities_mid6 = clazz.GetMethod("identities", "()Ljava/util/Enumeration;");
            removeIdentity_mid7 = clazz.GetMethod("removeIdentity", "(Ljava/security/Identity;)V");
            toString_mid8 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        public IdentityScope(String arg0)
            : base(ctor0, arg0) { }
        public IdentityScope(String arg0, IdentityScope arg1)
            : base(ctor1, arg0, arg1) { }

        protected IdentityScope(JConstructor ctr, params object[] args)
            : base(ctr, args) {
        }

        /// <summary>
        /// Wraps an existing Java object reference, such as one returned by a JNI call, instead of
        /// selecting a constructor.
        /// </summary>
        public IdentityScope(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }
        
        public virtual Identity getIdentity(Principal arg0) {
            return new IdentityJNIImpl(getIdentity_mid2.CallObject(this, arg0));
        }

        public static IdentityScope getSystemScope() {
            return new IdentityScopeJNIImpl(getSystemScope_mid5.CallObject(null));
        }

        public override java.lang.String toString() {
            return new java.lang.String(toString_mid8.CallObject(this));
        }
        
        public abstract int size();

        public abstract Identity getIdentity(PublicKey arg0);

        public abstract Identity getIdentity(java.lang.String arg0);

        public abstract void addIdentity(Identity arg0);

        public abstract java.util.Enumeration identities();

        public abstract void removeIdentity(Identity arg0);
    }
}
