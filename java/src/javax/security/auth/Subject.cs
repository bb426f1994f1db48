/*
 * Gives C# access to a Java javax.security.auth.Subject, creating a new Java object or wrapping an
 * existing one. The static constructor caches two constructor handles and sixteen method handles.
 * Instance calls pass this as the receiver, while the static Java methods doAs, doAsPrivileged and
 * getSubject are called with a null receiver. Set results come back as SetJNIImpl wrappers over
 * the Java sets, object results as java.lang.Object, and getSubject wraps its result as another
 * Subject.
 */
namespace javax.security.auth {
    public sealed class Subject : java.lang.Object, java.io.Serializable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod getPrincipals_mid0;
        private static readonly Caffeine.Jni.JMethod getPrincipals_mid1;
        private static readonly Caffeine.Jni.JMethod setReadOnly_mid2;
        private static readonly Caffeine.Jni.JMethod isReadOnly_mid3;
        private static readonly Caffeine.Jni.JMethod doAs_mid4;
        private static readonly Caffeine.Jni.JMethod doAs_mid5;
        private static readonly Caffeine.Jni.JMethod doAsPrivileged_mid6;
        private static readonly Caffeine.Jni.JMethod doAsPrivileged_mid7;
        private static readonly Caffeine.Jni.JMethod getPrivateCredentials_mid8;
        private static readonly Caffeine.Jni.JMethod getPrivateCredentials_mid9;
        private static readonly Caffeine.Jni.JMethod getPublicCredentials_mid10;
        private static readonly Caffeine.Jni.JMethod getPublicCredentials_mid11;
        private static readonly Caffeine.Jni.JMethod getSubject_mid12;
        private static readonly Caffeine.Jni.JMethod equals_mid13;
        private static readonly Caffeine.Jni.JMethod toString_mid14;
        private static readonly Caffeine.Jni.JMethod hashCode_mid15;

        static Subject() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/Subject");
            ctor0 = clazz.GetConstructor("()V");
            // The descriptor takes a boolean followed by three java.util.Set values, in the same
            // order the matching C# constructor passes them.
            ctor1 = clazz.GetConstructor("(ZLjava/util/Set;Ljava/util/Set;Ljava/util/Set;)V");
            getPrincipals_mid0 = clazz.GetMethod("getPrincipals", "()Ljava/util/Set;");
            getPrincipals_mid1 = clazz.GetMethod("getPrincipals", "(Ljava/lang/Class;)Ljava/util/Set;");
            setReadOnly_mid2 = clazz.GetMethod("setReadOnly", "()V");
            isReadOnly_mid3 = clazz.GetMethod("isReadOnly", "()Z");
            // GetStaticMethod is used for the Java static methods, and their calls below pass null
            // in place of a receiver.
            doAs_mid4 = clazz.GetStaticMethod("doAs", "(Ljavax/security/auth/Subject;Ljava/security/PrivilegedExceptionAction;)Ljava/lang/Object;");
            // The two doAs handles differ only in the action type, so C# overload resolution on
            // the second argument decides which Java method runs; the same holds for the
            // doAsPrivileged pair.
            doAs_mid5 = clazz.GetStaticMethod("doAs", "(Ljavax/security/auth/Subject;Ljava/security/PrivilegedAction;)Ljava/lang/Object;");
            doAsPrivileged_mid6 = clazz.GetStaticMethod("doAsPrivileged", "(Ljavax/security/auth/Subject;Ljava/security/PrivilegedAction;Ljava/security/AccessControlContext;)Ljava/lang/Object;");
            doAsPrivileged_mid7 = clazz.GetStaticMethod("doAsPrivileged", "(Ljavax/security/auth/Subject;Ljava/security/PrivilegedExceptionAction;Ljava/security/AccessControlContext;)Ljava/lang/Object;");
            getPrivateCredentials_mid8 = clazz.GetMethod("getPrivateCredentials", "()Ljava/util/Set;");
            getPrivateCredentials_mid9 = clazz.GetMethod("getPrivateCredentials", "(Ljava/lang/Class;)Ljava/util/Set;");
            getPublicCredentials_mid10 = clazz.GetMethod("getPublicCredentials", "()Ljava/util/Set;");
            getPublicCredentials_mid11 = clazz.GetMethod("getPublicCredentials", "(Ljava/lang/Class;)Ljava/util/Set;");
            getSubject_mid12 = clazz.GetStaticMethod("getSubject", "(Ljava/security/AccessControlContext;)Ljavax/security/auth/Subject;");
            equals_mid13 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid14 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid15 = clazz.GetMethod("hashCode", "()I");
        }

        public Subject() : base(ctor0, new object[0]) {
        }

        public Subject(bool arg0, java.util.Set arg1, java.util.Set arg2, java.util.Set arg3) : base(ctor1, new object[] { arg0, arg1, arg2, arg3 }) {
        }

        protected Subject(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>
        /// Used by getSubject and by any caller that already holds a Java Subject reference.
        /// </summary>
        public Subject(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public java.util.Set getPrincipals() {
            return new java.util.SetJNIImpl(getPrincipals_mid0.CallObject(this, new object[0]));
        }

        /// <summary>
        /// The java.lang.Class argument filters the result to entries of that class; the overload
        /// without it returns the full set.
        /// </summary>
        public java.util.Set getPrincipals(java.lang.Class arg0) {
            return new java.util.SetJNIImpl(getPrincipals_mid1.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// The change is made on the Java object, so every wrapper around the same reference sees
        /// isReadOnly return true afterwards.
        /// </summary>
        public void setReadOnly() {
            setReadOnly_mid2.CallVoid(this, new object[0]);
        }

        public bool isReadOnly() {
            return isReadOnly_mid3.CallBoolean(this, new object[0]);
        }

        public static java.lang.Object doAs(Subject arg0, java.security.PrivilegedExceptionAction arg1) {
            // There is no receiver because the Java method is static; the Subject to act as goes
            // first in the argument array instead.
            return new java.lang.Object(doAs_mid4.CallObject(null, new object[] { arg0, arg1 }));
        }

        public static java.lang.Object doAs(Subject arg0, java.security.PrivilegedAction arg1) {
            return new java.lang.Object(doAs_mid5.CallObject(null, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// The access control context is passed as the third argument, after the subject and the
        /// action.
        /// </summary>
        public static java.lang.Object doAsPrivileged(Subject arg0, java.security.PrivilegedAction arg1, java.security.AccessControlContext arg2) {
            return new java.lang.Object(doAsPrivileged_mid6.CallObject(null, new object[] { arg0, arg1, arg2 }));
        }

        public static java.lang.Object doAsPrivileged(Subject arg0, java.security.PrivilegedExceptionAction arg1, java.security.AccessControlContext arg2) {
            return new java.lang.Object(doAsPrivileged_mid7.CallObject(null, new object[] { arg0, arg1, arg2 }));
        }

        /// <summary>
        /// The returned set is a wrapper over the Java set, not a copy, so changes made through it
        /// reach the Java side.
        /// </summary>
        public java.util.Set getPrivateCredentials() {
            return new java.util.SetJNIImpl(getPrivateCredentials_mid8.CallObject(this, new object[0]));
        }

        public java.util.Set getPrivateCredentials(java.lang.Class arg0) {
            return new java.util.SetJNIImpl(getPrivateCredentials_mid9.CallObject(this, new object[] { arg0 }));
        }

        public java.util.Set getPublicCredentials() {
            return new java.util.SetJNIImpl(getPublicCredentials_mid10.CallObject(this, new object[0]));
        }

        public java.util.Set getPublicCredentials(java.lang.Class arg0) {
            return new java.util.SetJNIImpl(getPublicCredentials_mid11.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// The returned reference is wrapped as a new Subject through the JObject constructor.
        /// </summary>
        public static Subject getSubject(java.security.AccessControlContext arg0) {
            return new Subject(getSubject_mid12.CallObject(null, new object[] { arg0 }));
        }

        /// <summary>
        /// These override the base proxy versions with handles resolved on Subject's own Java
        /// class, so the equality and hashing used are those of Java Subject.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            return equals_mid13.CallBoolean(this, new object[] { arg0 });
        }

        public override java.lang.String toString() {
            return new java.lang.String(toString_mid14.CallObject(this, new object[0]));
        }

        public override int hashCode() {
            return hashCode_mid15.CallInt(this, new object[0]);
        }
    }
}
