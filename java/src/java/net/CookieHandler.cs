/*
 * Exposes Java's cookie-handler base class to C#. The static constructor resolves the Java class
 * and its method handles once, and each C# method forwards its arguments through one of them.
 * getDefault and setDefault act on the JVM-wide handler and pass no receiver. get and put stay
 * abstract, for subclasses such as CookieManager to bind.
 */
using Caffeine.Jni;

namespace java.net {
    public abstract class CookieHandler: java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod get_mid0;
        private static readonly JMethod put_mid1;
        private static readonly JMethod getDefault_mid2;
        private static readonly JMethod setDefault_mid3;
        static CookieHandler() {
            clazz = JClass.ForName("java/net/CookieHandler");
            ctor0 = clazz.GetConstructor("()V");
            get_mid0 = clazz.GetMethod("get", "(Ljava/net/URI;Ljava/util/Map;)Ljava/util/Map;");
            put_mid1 = clazz.GetMethod("put", "(Ljava/net/URI;Ljava/util/Map;)V");
            getDefault_mid2 = clazz.GetStaticMethod("getDefault", "()Ljava/net/CookieHandler;");
            setDefault_mid3 = clazz.GetStaticMethod("setDefault", "(Ljava/net/CookieHandler;)V");
        }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Subclasses pass their own Java constructor here, so the JVM object that gets created
        /// matches the subclass; CookieManager routes its constructors through this one.
        /// </summary>
        protected CookieHandler(JConstructor ctr, params object[] args)
            : base(ctr, args) { }
        public CookieHandler()
            : base(ctor0, new object[]{}) {}
        public CookieHandler(JObject other) : base(other) {}
        public abstract java.util.Map get(URI arg0,java.util.Map arg1);
        public abstract void put(URI arg0,java.util.Map arg1);
        public static CookieHandler getDefault() {
            // The result is wrapped in CookieHandlerJNIImpl because this class is abstract, and
            // each call builds a new wrapper around the returned reference.
            var __return = new CookieHandlerJNIImpl(getDefault_mid2.CallObject(null, new object[]{}));
            return __return;
        }
        public static void setDefault(CookieHandler arg0) {
            setDefault_mid3.CallVoid(null,new object[]{arg0});
        }
    }
}
