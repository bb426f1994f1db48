/*
 * Gives the abstract ProxySelector wrapper a concrete form for Java objects that already exist,
 * such as the one getDefault returns. It looks up select and connectFailed on
 * java/net/ProxySelector and forwards both calls with itself as the receiver.
 */
namespace java.net {
    public sealed class ProxySelectorJNIImpl : ProxySelector {

        private static readonly Caffeine.Jni.JClass clazz;

        static ProxySelectorJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/net/ProxySelector");
            select_mid2 = clazz.GetMethod("select", "(Ljava/net/URI;)Ljava/util/List;");
            connectFailed_mid3 = clazz.GetMethod("connectFailed", "(Ljava/net/URI;Ljava/net/SocketAddress;Ljava/io/IOException;)V");
        }

        public ProxySelectorJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// The returned Java list is wrapped in a new ListJNIImpl on every call.
        /// </summary>
        public override java.util.List select(URI arg0) { return new java.util.ListJNIImpl(select_mid2.CallObject(this, arg0)); }

        public override void connectFailed(URI arg0, SocketAddress arg1, java.io.IOException arg2) { connectFailed_mid3.CallVoid(this, arg0, arg1, arg2); }

        private static readonly Caffeine.Jni.JMethod select_mid2;

        private static readonly Caffeine.Jni.JMethod connectFailed_mid3;

    }
}
