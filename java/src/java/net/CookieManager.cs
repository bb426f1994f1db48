/*
 * Binds Java's concrete CookieManager to C#, with the static constructor resolving its class, two
 * constructors and four methods once. Unlike in CookieHandler, get and put here are real overrides
 * that call the Java methods on this instance, and getCookieStore hands back the manager's store
 * as a wrapper.
 */
using Caffeine.Jni;

namespace java.net {
    public class CookieManager: CookieHandler {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getCookieStore_mid0;
        private static readonly JMethod setCookiePolicy_mid1;
        private static readonly JMethod get_mid2;
        private static readonly JMethod put_mid3;
        static CookieManager() {
            clazz = JClass.ForName("java/net/CookieManager");
            ctor0 = clazz.GetConstructor("()V");
            // The signature takes the store first and the policy second, which matches the
            // argument array that the two-argument constructor below builds.
            ctor1 = clazz.GetConstructor("(Ljava/net/CookieStore;Ljava/net/CookiePolicy;)V");
            getCookieStore_mid0 = clazz.GetMethod("getCookieStore", "()Ljava/net/CookieStore;");
            setCookiePolicy_mid1 = clazz.GetMethod("setCookiePolicy", "(Ljava/net/CookiePolicy;)V");
            get_mid2 = clazz.GetMethod("get", "(Ljava/net/URI;Ljava/util/Map;)Ljava/util/Map;");
            put_mid3 = clazz.GetMethod("put", "(Ljava/net/URI;Ljava/util/Map;)V");
        }
        public static new JClass JClass { get { return clazz; } }
        protected CookieManager(JConstructor ctr, params object[] args)
            : base(ctr, args) { }
        public CookieManager()
            : base(ctor0, new object[]{}) {}
        public CookieManager(CookieStore arg0,CookiePolicy arg1)
            : base(ctor1, new object[]{arg0,arg1}) {}
        public CookieManager(JObject other) : base(other) {}
        public virtual CookieStore getCookieStore() {
            // The store comes back wrapped in CookieStoreJNIImpl, with a fresh wrapper built on
            // each call around the Java reference.
            var __return = new CookieStoreJNIImpl(getCookieStore_mid0.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual void setCookiePolicy(CookiePolicy arg0) {
            setCookiePolicy_mid1.CallVoid(this,new object[]{arg0});
        }
        public override java.util.Map get(URI arg0,java.util.Map arg1) {
            // Passes the URI and the map to the Java get on this manager, then wraps the returned
            // Java map in MapJNIImpl.
            var __return = new java.util.MapJNIImpl(get_mid2.CallObject(this,new object[]{arg0,arg1}));
            return __return;
        }
        public override void put(URI arg0,java.util.Map arg1) {
            put_mid3.CallVoid(this,new object[]{arg0,arg1});
        }
    }
}
