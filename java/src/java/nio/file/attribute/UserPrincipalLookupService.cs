/*
 * Declares the C# base for java.nio.file.attribute.UserPrincipalLookupService. Its static
 * constructor resolves the Java class and the two lookup method IDs. Both lookups are left
 * abstract for a subclass, such as UserPrincipalLookupServiceJNIImpl, to implement.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
    
    
    public abstract class UserPrincipalLookupService : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod lookupPrincipalByGroupName_mid0;
        
        private static readonly Caffeine.Jni.JMethod lookupPrincipalByName_mid1;

        static UserPrincipalLookupService() {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/UserPrincipalLookupService");
            lookupPrincipalByGroupName_mid0 = clazz.GetMethod("lookupPrincipalByGroupName", "(Ljava/lang/String;)Ljava/nio/file/attribute/GroupPrincipal;");
            lookupPrincipalByName_mid1 = clazz.GetMethod("lookupPrincipalByName", "(Ljava/lang/String;)Ljava/nio/file/attribute/UserPrincipal;");
        }
        
        protected UserPrincipalLookupService(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java object handle, whereas the protected constructor creates a new
        /// one from a constructor ID and arguments.
        /// </summary>
        public UserPrincipalLookupService(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// The group lookup returns a GroupPrincipal and the name lookup a UserPrincipal, matching
        /// the return types in the two descriptors above.
        /// </summary>
        public abstract java.nio.file.attribute.GroupPrincipal lookupPrincipalByGroupName(java.lang.String arg0);
        
        public abstract java.nio.file.attribute.UserPrincipal lookupPrincipalByName(java.lang.String arg0);
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
