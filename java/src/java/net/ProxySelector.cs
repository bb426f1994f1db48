/*
 * Wraps a Java java.net.ProxySelector for use from C# through Caffeine.Jni. The static constructor
 * resolves the Java class, its constructor and its method handles once. The instance constructors
 * either build a new Java object or adopt an existing reference. Because this type is abstract,
 * getDefault returns the Java default selector inside ProxySelectorJNIImpl, which forwards the
 * abstract calls to Java.
 */
namespace java.net {
    public abstract class ProxySelector : java.lang.Object {

        private static readonly Caffeine.Jni.JClass clazz;

        static ProxySelector() {
            // The class handle is resolved first because every later lookup in this constructor is
            // made on it.
            clazz = Caffeine.Jni.JClass.ForName("java/net/ProxySelector");
            ctor0 = clazz.GetConstructor("()V");
            getDefault_mid0 = clazz.GetStaticMethod("getDefault", "()Ljava/net/ProxySelector;");
            setDefault_mid1 = clazz.GetStaticMethod("setDefault", "(Ljava/net/ProxySelector;)V");
            select_mid2 = clazz.GetMethod("select", "(Ljava/net/URI;)Ljava/util/List;");
            connectFailed_mid3 = clazz.GetMethod("connectFailed", "(Ljava/net/URI;Ljava/net/SocketAddress;Ljava/io/IOException;)V");
        }

        public ProxySelector() : base(ctor0, new object[]{}) {}

        protected ProxySelector(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        public ProxySelector(Caffeine.Jni.JObject other) : base(other) {}

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        /// <summary>
        /// The Java result is wrapped in ProxySelectorJNIImpl because this abstract type cannot be
        /// created directly, so each call builds a new wrapper.
        /// </summary>
        public static ProxySelector getDefault() { return new ProxySelectorJNIImpl(getDefault_mid0.CallObject(null)); }

        /// <summary>
        /// A null receiver is passed because setDefault is static in Java and was resolved with
        /// GetStaticMethod.
        /// </summary>
        public static void setDefault(ProxySelector arg0) { setDefault_mid1.CallVoid(null, arg0); }

        public abstract java.util.List select(URI arg0);

        public abstract void connectFailed(URI arg0, SocketAddress arg1, java.io.IOException arg2);

        private static readonly Caffeine.Jni.JConstructor ctor0;

        private static readonly Caffeine.Jni.JMethod getDefault_mid0;

        private static readonly Caffeine.Jni.JMethod setDefault_mid1;

        private static readonly Caffeine.Jni.JMethod select_mid2;

        private static readonly Caffeine.Jni.JMethod connectFailed_mid3;

    }
}
