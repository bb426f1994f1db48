/*
 * Wraps Java's javax.security.auth.PrivateCredentialPermission so .NET code can create and query
 * it through JNI. A static constructor resolves the class, a two-string constructor and seven
 * method handles once. The public constructor hands that constructor handle and both strings to
 * the base, while the JObject constructor adopts an existing reference. The overrides forward
 * equals, hashCode, getActions, implies and newPermissionCollection to the Java class, and
 * getPrincipals turns a nested Java array into a jagged .NET array.
 */
namespace javax.security.auth
{
    using global::System;
    
    
    public sealed class PrivateCredentialPermission : global::java.security.Permission {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        
        private static readonly global::Caffeine.Jni.JMethod getPrincipals_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod getCredentialClass_mid1;
        
        private static readonly global::Caffeine.Jni.JMethod equals_mid2;
        
        private static readonly global::Caffeine.Jni.JMethod hashCode_mid3;
        
        private static readonly global::Caffeine.Jni.JMethod getActions_mid4;
        
        private static readonly global::Caffeine.Jni.JMethod implies_mid5;
        
        private static readonly global::Caffeine.Jni.JMethod newPermissionCollection_mid6;
        
        /// <summary>
        /// The class lookup runs first because each later lookup is made on it. GetMethod matches
        /// name and descriptor, so getPrincipals is found as returning [[Ljava/lang/String;, a
        /// two-dimensional String array.
        /// </summary>
        static PrivateCredentialPermission() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/PrivateCredentialPermission");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            getPrincipals_mid0 = clazz.GetMethod("getPrincipals", "()[[Ljava/lang/String;");
            getCredentialClass_mid1 = clazz.GetMethod("getCredentialClass", "()Ljava/lang/String;");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
            getActions_mid4 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
            implies_mid5 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
            newPermissionCollection_mid6 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
        }
        
        /// <summary>
        /// Both strings are passed in the order the (Ljava/lang/String;Ljava/lang/String;)V
        /// descriptor expects. Swapping them would still bind, since both are strings, but they
        /// would reach Java in the wrong roles.
        /// </summary>
        public PrivateCredentialPermission(global::java.lang.String arg0, 
                global::java.lang.String arg1) : 
                base(ctor0, new object[] {
                        arg0,
                        arg1}) {
        }
        
        protected PrivateCredentialPermission(global::Caffeine.Jni.JConstructor ctr, 
                params object[] args) : 
                base(ctr, args) {
        }
        
        public PrivateCredentialPermission(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The result comes back as a Java array of String arrays; each inner array is read as a
        /// String array of its own.
        /// </summary>
        public unsafe global::java.lang.String[][] getPrincipals() {
            // For example, a Java result holding two inner arrays of two names each gives an outer
            // .NET array of length 2. Each element is converted by wrapping it as a JObjectArray
            // and casting its Elements.
            global::Caffeine.Jni.JObjectArray a_Conv = new global::Caffeine.Jni.JObjectArray(getPrincipals_mid0.CallObject(this, new object[0]));
            return System.Array.ConvertAll(a_Conv.Elements, a => (global::java.lang.String[])new global::Caffeine.Jni.JObjectArray(a).Elements);
        }
        
        public unsafe global::java.lang.String getCredentialClass() {
            global::java.lang.String a_RetVal;
            a_RetVal = new global::java.lang.String(getCredentialClass_mid1.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// Equality and the hash code below both come from the Java object; the .NET side adds no
        /// logic of its own.
        /// </summary>
        public override unsafe bool equals(global::java.lang.Object arg0) {
            global::Caffeine.Jni.JMethod a_Meth = equals_mid2;
            global::javax.security.auth.PrivateCredentialPermission a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        public override unsafe int hashCode() {
            int a_RetVal;
            a_RetVal = hashCode_mid3.CallInt(this, new object[0]);
            return a_RetVal;
        }
        
        public override unsafe global::java.lang.String getActions() {
            global::java.lang.String a_RetVal;
            a_RetVal = new global::java.lang.String(getActions_mid4.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// Returns Java's answer for whether this permission covers the given one, passed through
        /// as a boolean.
        /// </summary>
        public override unsafe bool implies(global::java.security.Permission arg0) {
            global::Caffeine.Jni.JMethod a_Meth = implies_mid5;
            global::javax.security.auth.PrivateCredentialPermission a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        /// <summary>
        /// The returned reference is wrapped in PermissionCollectionJNIImpl and handed back as
        /// PermissionCollection.
        /// </summary>
        public override unsafe global::java.security.PermissionCollection newPermissionCollection() {
            global::java.security.PermissionCollection a_RetVal = new global::java.security.PermissionCollectionJNIImpl(newPermissionCollection_mid6.CallObject(this, new object[0]));
            return a_RetVal;
        }
    }
}
