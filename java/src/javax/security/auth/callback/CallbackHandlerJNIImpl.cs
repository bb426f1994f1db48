/*
 * Wraps a Java CallbackHandler object so .NET code can call its handle method over JNI. The static
 * constructor resolves the class handle and the method handle once, and every later call reuses
 * them.
 */
using Caffeine.Jni;

namespace javax.security.auth.callback {
    public sealed class CallbackHandlerJNIImpl : java.lang.Object, CallbackHandler {
        private static readonly JClass clazz;
        private static readonly JMethod handle_mid0;
        static CallbackHandlerJNIImpl() {
            clazz = JClass.ForName("javax/security/auth/callback/CallbackHandler");
            handle_mid0 = clazz.GetMethod("handle", "([Ljavax/security/auth/callback/Callback;)V");
        }
        public CallbackHandlerJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public void handle(Callback[] arg0) {
            handle_mid0.CallVoid(this, (object[])arg0);
        }

    }
}
