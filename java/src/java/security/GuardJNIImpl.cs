/*
 * Lets C# code call checkGuard on a Java object that implements java/security/Guard. It wraps an
 * existing reference and forwards the call through a method handle that is resolved once on the
 * interface class itself, so it serves any implementing Java class.
 */
using Caffeine.Jni;

namespace java.security {

    
    public sealed class GuardJNIImpl : java.lang.Object, Guard {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JMethod checkGuard_mid0;
        
        
        static GuardJNIImpl() {
            clazz = JClass.ForName("java/security/Guard");
            checkGuard_mid0 = clazz.GetMethod("checkGuard", "(Ljava/lang/Object;)V");
        }
        
        public GuardJNIImpl(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public void checkGuard(java.lang.Object arg0) {
            checkGuard_mid0.CallVoid(this, arg0);
        }
    }
}
