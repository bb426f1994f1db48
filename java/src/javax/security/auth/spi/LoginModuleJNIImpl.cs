/*
 * Lets .NET code drive a Java LoginModule object through JNI. The static constructor resolves the
 * class handle and five method handles once, and each instance method forwards to the matching
 * Java method on the wrapped object. Nothing here enforces an order between initialize, login,
 * commit, abort and logout; any sequence the caller uses goes straight to the Java object.
 */
using Caffeine.Jni;

namespace javax.security.auth.spi {
    public sealed class LoginModuleJNIImpl : java.lang.Object, LoginModule {
        private static readonly JClass clazz;
        private static readonly JMethod initialize_mid0;
        private static readonly JMethod abort_mid1;
        private static readonly JMethod commit_mid2;
        private static readonly JMethod login_mid3;
        private static readonly JMethod logout_mid4;
        static LoginModuleJNIImpl() {
            clazz = JClass.ForName("javax/security/auth/spi/LoginModule");
            // The descriptor declares four parameters, a Subject, a CallbackHandler and two Maps,
            // and a void result, so initialize passes exactly those four arguments in that order.
            initialize_mid0 = clazz.GetMethod("initialize", "(Ljavax/security/auth/Subject;Ljavax/security/auth/callback/CallbackHandler;Ljava/util/Map;Ljava/util/Map;)V");
            abort_mid1 = clazz.GetMethod("abort", "()Z");
            commit_mid2 = clazz.GetMethod("commit", "()Z");
            login_mid3 = clazz.GetMethod("login", "()Z");
            logout_mid4 = clazz.GetMethod("logout", "()Z");
        }
        public LoginModuleJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public void initialize(Subject arg0, javax.security.auth.callback.CallbackHandler arg1, java.util.Map arg2, java.util.Map arg3) {
            initialize_mid0.CallVoid(this, arg0, arg1, arg2, arg3);
        }
        /// <summary>
        /// Each of the four boolean methods uses a ()Z descriptor, meaning no arguments and a
        /// boolean result, which is read back with CallBoolean.
        /// </summary>
        public bool abort() {
            bool __return = abort_mid1.CallBoolean(this);
            return __return;
        }
        public bool commit() {
            bool __return = commit_mid2.CallBoolean(this);
            return __return;
        }
        public bool login() {
            bool __return = login_mid3.CallBoolean(this);
            return __return;
        }
        public bool logout() {
            bool __return = logout_mid4.CallBoolean(this);
            return __return;
        }

    }
}
