/*
 * Wraps a Java object implementing java.security.acl.AclEntry so C# code can read and change an
 * ACL entry through JNI. The static constructor resolves the interface and ten method IDs by name
 * and descriptor, once for the type. Each method calls its ID on the wrapped handle. Object
 * results are wrapped in String, Object, EnumerationJNIImpl or PrincipalJNIImpl, while boolean and
 * void results pass straight through. The class keeps no instance state in C#. Any change made by
 * addPermission, removePermission, setPrincipal or setNegativePermissions lives in the Java
 * object, which is what checkPermission, permissions and isNegative read later.
 */
using System;
using Caffeine.Jni;

namespace java.security.acl {
    
    
    public sealed class AclEntryJNIImpl : java.lang.Object, AclEntry, java.lang.Cloneable {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod toString_mid0;
        
        private static readonly Caffeine.Jni.JMethod clone_mid1;
        
        private static readonly Caffeine.Jni.JMethod checkPermission_mid2;
        
        private static readonly Caffeine.Jni.JMethod permissions_mid3;
        
        private static readonly Caffeine.Jni.JMethod getPrincipal_mid4;
        
        private static readonly Caffeine.Jni.JMethod isNegative_mid5;
        
        private static readonly Caffeine.Jni.JMethod addPermission_mid6;
        
        private static readonly Caffeine.Jni.JMethod removePermission_mid7;
        
        private static readonly Caffeine.Jni.JMethod setNegativePermissions_mid8;
        
        private static readonly Caffeine.Jni.JMethod setPrincipal_mid9;

        static AclEntryJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/security/acl/AclEntry");
            toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            // clone is resolved with an Object return type, so the copy comes back as a plain
            // java.lang.Object wrapper rather than an AclEntry.
            clone_mid1 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            checkPermission_mid2 = clazz.GetMethod("checkPermission", "(Ljava/security/acl/Permission;)Z");
            permissions_mid3 = clazz.GetMethod("permissions", "()Ljava/util/Enumeration;");
            getPrincipal_mid4 = clazz.GetMethod("getPrincipal", "()Ljava/security/Principal;");
            isNegative_mid5 = clazz.GetMethod("isNegative", "()Z");
            addPermission_mid6 = clazz.GetMethod("addPermission", "(Ljava/security/acl/Permission;)Z");
            removePermission_mid7 = clazz.GetMethod("removePermission", "(Ljava/security/acl/Permission;)Z");
            setNegativePermissions_mid8 = clazz.GetMethod("setNegativePermissions", "()V");
            setPrincipal_mid9 = clazz.GetMethod("setPrincipal", "(Ljava/security/Principal;)Z");
        }
        
        public AclEntryJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public java.lang.String toString() {
            java.lang.String tmp0_return = new java.lang.String(toString_mid0.CallObject(this));
            return tmp0_return;
        }
        
        public java.lang.Object clone() {
            java.lang.Object tmp0_return = new java.lang.Object(clone_mid1.CallObject(this));
            return tmp0_return;
        }
        
        public bool checkPermission(java.security.acl.Permission arg0) {
            bool tmp0_return = checkPermission_mid2.CallBoolean(this, arg0);
            return tmp0_return;
        }
        
        /// <summary>
        /// The Java Enumeration comes back as a handle, which is wrapped in EnumerationJNIImpl, the
        /// JNI wrapper for that interface.
        /// </summary>
        public java.util.Enumeration permissions() {
            java.util.Enumeration tmp0_return = new java.util.EnumerationJNIImpl(permissions_mid3.CallObject(this));
            return tmp0_return;
        }
        
        public java.security.Principal getPrincipal() {
            java.security.Principal tmp0_return = new java.security.PrincipalJNIImpl(getPrincipal_mid4.CallObject(this));
            return tmp0_return;
        }
        
        public bool isNegative() {
            bool tmp0_return = isNegative_mid5.CallBoolean(this);
            return tmp0_return;
        }
        
        /// <summary>
        /// Permission here resolves to java.security.acl.Permission because the file is in that
        /// namespace. That is the same type checkPermission names in full and the one used in the
        /// descriptor.
        /// </summary>
        public bool addPermission(Permission arg0) {
            bool tmp0_return = addPermission_mid6.CallBoolean(this, arg0);
            return tmp0_return;
        }
        
        public bool removePermission(Permission arg0) {
            bool tmp0_return = removePermission_mid7.CallBoolean(this, arg0);
            return tmp0_return;
        }
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the change happens only in the Java object.
        /// </summary>
        public void setNegativePermissions() {
            setNegativePermissions_mid8.CallVoid(this);
        }
        
        /// <summary>
        /// Unlike the other setter, setPrincipal returns Java's boolean result (the Z in its
        /// descriptor) instead of void.
        /// </summary>
        public bool setPrincipal(java.security.Principal arg0) {
            bool tmp0_return = setPrincipal_mid9.CallBoolean(this, arg0);
            return tmp0_return;
        }
    }
}
