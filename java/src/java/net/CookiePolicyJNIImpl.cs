/*
 * Wraps an existing Java CookiePolicy reference so that C# code can call its shouldAccept method.
 * The class is sealed and can only be built from a JObject.
 */
using Caffeine.Jni;

namespace java.net {
    public sealed class CookiePolicyJNIImpl: java.lang.Object, java.net.CookiePolicy {
        private static readonly JClass clazz;
        private static readonly JMethod shouldAccept_mid0;
        static CookiePolicyJNIImpl() {
            clazz = JClass.ForName("java/net/CookiePolicy");
            shouldAccept_mid0 = clazz.GetMethod("shouldAccept", "(Ljava/net/URI;Ljava/net/HttpCookie;)Z");
        }
        public static JClass JClass { get { return clazz; } }
        public CookiePolicyJNIImpl(JObject other) : base(other) {}
        public bool shouldAccept(URI arg0,HttpCookie arg1) {
            return shouldAccept_mid0.CallBoolean(this,new object[]{arg0,arg1});
        }
    }
}
