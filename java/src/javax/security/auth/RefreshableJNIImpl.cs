/*
 * Lets .NET code call refresh and isCurrent on an existing Java object implementing
 * javax.security.auth.Refreshable. Both method handles are resolved once from the interface in the
 * static constructor. Each call forwards with an empty argument array, and isCurrent returns the
 * Java boolean unchanged.
 */
namespace javax.security.auth
{
    using global::System;
    
    
    public sealed class RefreshableJNIImpl : global::java.lang.Object, global::javax.security.auth.Refreshable {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JMethod refresh_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod isCurrent_mid1;
        
        static RefreshableJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/Refreshable");
            refresh_mid0 = clazz.GetMethod("refresh", "()V");
            isCurrent_mid1 = clazz.GetMethod("isCurrent", "()Z");
        }
        
        /// <summary>
        /// Only existing references can be wrapped, since an interface has no constructor to call.
        /// </summary>
        public RefreshableJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public unsafe void refresh() {
            refresh_mid0.CallVoid(this, new object[0]);
        }
        
        public unsafe bool isCurrent() {
            bool a_RetVal;
            a_RetVal = isCurrent_mid1.CallBoolean(this, new object[0]);
            return a_RetVal;
        }
    }
}
