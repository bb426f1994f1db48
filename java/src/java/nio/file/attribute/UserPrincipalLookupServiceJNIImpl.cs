/*
 * Supplies the concrete lookups for UserPrincipalLookupService by calling the Java methods on a
 * wrapped object through JNI. It resolves the same Java class and descriptors as its base in its
 * own static constructor, because the base class keeps those fields private. Each lookup passes
 * the name string as the sole argument. It then wraps the returned handle in a
 * GroupPrincipalJNIImpl or a UserPrincipalJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
    
    
    public sealed class UserPrincipalLookupServiceJNIImpl : UserPrincipalLookupService {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod lookupPrincipalByGroupName_mid0;
        
        private static readonly Caffeine.Jni.JMethod lookupPrincipalByName_mid1;

        static UserPrincipalLookupServiceJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/UserPrincipalLookupService");
            lookupPrincipalByGroupName_mid0 = clazz.GetMethod("lookupPrincipalByGroupName", "(Ljava/lang/String;)Ljava/nio/file/attribute/GroupPrincipal;");
            lookupPrincipalByName_mid1 = clazz.GetMethod("lookupPrincipalByName", "(Ljava/lang/String;)Ljava/nio/file/attribute/UserPrincipal;");
        }
        
        /// <summary>
        /// This is the only constructor, so instances always come from wrapping an existing Java
        /// handle and never from creating a new Java object.
        /// </summary>
        public UserPrincipalLookupServiceJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public override java.nio.file.attribute.GroupPrincipal lookupPrincipalByGroupName(java.lang.String arg0) {
            java.nio.file.attribute.GroupPrincipal tmp0_return = new java.nio.file.attribute.GroupPrincipalJNIImpl(lookupPrincipalByGroupName_mid0.CallObject(this, arg0));
            return tmp0_return;
        }
        
        public override java.nio.file.attribute.UserPrincipal lookupPrincipalByName(java.lang.String arg0) {
            java.nio.file.attribute.UserPrincipal tmp0_return = new java.nio.file.attribute.UserPrincipalJNIImpl(lookupPrincipalByName_mid1.CallObject(this, arg0));
            return tmp0_return;
        }
    }
}
