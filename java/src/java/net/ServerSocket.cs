/*
 * Wraps a Java java.net.ServerSocket so C# code can create, bind, accept on and tune a listening
 * socket through Caffeine.Jni. The static constructor resolves the class, four constructor handles
 * and the method handles by JNI name and type descriptor. Each C# method then forwards its
 * arguments through the matching handle, with this object as the receiver. Ints and booleans come
 * back directly through CallInt or CallBoolean, while object results are wrapped in new C# wrapper
 * instances.
 */
namespace java.net {
    public class ServerSocket : java.lang.Object, java.io.Closeable, java.lang.AutoCloseable {

        private static readonly Caffeine.Jni.JClass clazz;

        static ServerSocket() {
            clazz = Caffeine.Jni.JClass.ForName("java/net/ServerSocket");
            ctor0 = clazz.GetConstructor("(IILjava/net/InetAddress;)V");
            ctor1 = clazz.GetConstructor("(II)V");
            ctor2 = clazz.GetConstructor("(I)V");
            ctor3 = clazz.GetConstructor("()V");
            close_mid0 = clazz.GetMethod("close", "()V");
            bind_mid1 = clazz.GetMethod("bind", "(Ljava/net/SocketAddress;I)V");
            bind_mid2 = clazz.GetMethod("bind", "(Ljava/net/SocketAddress;)V");
            getChannel_mid3 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/ServerSocketChannel;");
            accept_mid4 = clazz.GetMethod("accept", "()Ljava/net/Socket;");
            getInetAddress_mid5 = clazz.GetMethod("getInetAddress", "()Ljava/net/InetAddress;");
            getLocalPort_mid6 = clazz.GetMethod("getLocalPort", "()I");
            setPerformancePreferences_mid7 = clazz.GetMethod("setPerformancePreferences", "(III)V");
            getLocalSocketAddress_mid8 = clazz.GetMethod("getLocalSocketAddress", "()Ljava/net/SocketAddress;");
            getReceiveBufferSize_mid9 = clazz.GetMethod("getReceiveBufferSize", "()I");
            getReuseAddress_mid10 = clazz.GetMethod("getReuseAddress", "()Z");
            getSoTimeout_mid11 = clazz.GetMethod("getSoTimeout", "()I");
            isBound_mid12 = clazz.GetMethod("isBound", "()Z");
            isClosed_mid13 = clazz.GetMethod("isClosed", "()Z");
            setReceiveBufferSize_mid14 = clazz.GetMethod("setReceiveBufferSize", "(I)V");
            setReuseAddress_mid15 = clazz.GetMethod("setReuseAddress", "(Z)V");
            setSoTimeout_mid16 = clazz.GetMethod("setSoTimeout", "(I)V");
            // setSocketFactory is looked up with GetStaticMethod because it is static in Java, so
            // its wrapper later calls it with a null receiver.
            setSocketFactory_mid17 = clazz.GetStaticMethod("setSocketFactory", "(Ljava/net/SocketImplFactory;)V");
            toString_mid18 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Arguments go into the object array in the order of the ctor0 descriptor: port, backlog,
        /// then local address.
        /// </summary>
        public ServerSocket(int arg0, int arg1, InetAddress arg2) : base(ctor0, new object[]{arg0, arg1, arg2}) {}

        public ServerSocket(int arg0, int arg1) : base(ctor1, new object[]{arg0, arg1}) {}

        /// <summary>
        /// C# overload resolution picks the Java constructor, so new ServerSocket(8080) matches
        /// only this one-int form and calls through ctor2 with "(I)V".
        /// </summary>
        public ServerSocket(int arg0) : base(ctor2, new object[]{arg0}) {}

        public ServerSocket() : base(ctor3, new object[]{}) {}

        /// <summary>
        /// Lets a subclass supply its own resolved Java constructor and arguments instead of one of
        /// the four fixed forms.
        /// </summary>
        protected ServerSocket(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Adopts a Java ServerSocket reference that already exists, without running a Java
        /// constructor.
        /// </summary>
        public ServerSocket(Caffeine.Jni.JObject other) : base(other) {}

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        public virtual void close() { close_mid0.CallVoid(this); }

        /// <summary>
        /// The two bind overloads go through separate handles chosen by descriptor; this one
        /// forwards an extra int after the address through bind_mid1.
        /// </summary>
        public virtual void bind(SocketAddress arg0, int arg1) { bind_mid1.CallVoid(this, arg0, arg1); }

        public virtual void bind(SocketAddress arg0) { bind_mid2.CallVoid(this, arg0); }

        /// <summary>
        /// Each accepted Java socket is wrapped in a fresh C# Socket through its JObject
        /// constructor, so two calls never share a wrapper object.
        /// </summary>
        public virtual Socket accept() { return new Socket(accept_mid4.CallObject(this)); }

        public virtual InetAddress getInetAddress() { return new InetAddress(getInetAddress_mid5.CallObject(this)); }

        public virtual int getLocalPort() { return getLocalPort_mid6.CallInt(this); }

        public virtual void setPerformancePreferences(int arg0, int arg1, int arg2) { setPerformancePreferences_mid7.CallVoid(this, arg0, arg1, arg2); }

        /// <summary>
        /// The Java result is wrapped in SocketAddressJNIImpl, the concrete wrapper this code uses
        /// for a returned SocketAddress.
        /// </summary>
        public virtual SocketAddress getLocalSocketAddress() { return new SocketAddressJNIImpl(getLocalSocketAddress_mid8.CallObject(this)); }

        public virtual int getReceiveBufferSize() { return getReceiveBufferSize_mid9.CallInt(this); }

        public virtual bool getReuseAddress() { return getReuseAddress_mid10.CallBoolean(this); }

        public virtual int getSoTimeout() { return getSoTimeout_mid11.CallInt(this); }

        public virtual bool isBound() { return isBound_mid12.CallBoolean(this); }

        public virtual bool isClosed() { return isClosed_mid13.CallBoolean(this); }

        public virtual void setReceiveBufferSize(int arg0) { setReceiveBufferSize_mid14.CallVoid(this, arg0); }

        public virtual void setReuseAddress(bool arg0) { setReuseAddress_mid15.CallVoid(this, arg0); }

        public virtual void setSoTimeout(int arg0) { setSoTimeout_mid16.CallVoid(this, arg0); }

        /// <summary>
        /// The handle is static, so null stands in for an instance.
        /// </summary>
        public static void setSocketFactory(SocketImplFactory arg0) { setSocketFactory_mid17.CallVoid(null, arg0); }

        /// <summary>
        /// Overrides the base toString by calling the Java toString and wrapping the returned Java
        /// string in a new java.lang.String.
        /// </summary>
        public override java.lang.String toString() { return new java.lang.String(toString_mid18.CallObject(this)); }

        /// <summary>
        /// These handles are static readonly and are set only in the static constructor, which runs
        /// before any constructor or method here can use them.
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor0;

        private static readonly Caffeine.Jni.JConstructor ctor1;

        private static readonly Caffeine.Jni.JConstructor ctor2;

        private static readonly Caffeine.Jni.JConstructor ctor3;

        private static readonly Caffeine.Jni.JMethod close_mid0;

        private static readonly Caffeine.Jni.JMethod bind_mid1;

        private static readonly Caffeine.Jni.JMethod bind_mid2;

        private static readonly Caffeine.Jni.JMethod getChannel_mid3;

        private static readonly Caffeine.Jni.JMethod accept_mid4;

        private static readonly Caffeine.Jni.JMethod getInetAddress_mid5;

        private static readonly Caffeine.Jni.JMethod getLocalPort_mid6;

        private static readonly Caffeine.Jni.JMethod setPerformancePreferences_mid7;

        private static readonly Caffeine.Jni.JMethod getLocalSocketAddress_mid8;

        private static readonly Caffeine.Jni.JMethod getReceiveBufferSize_mid9;

        private static readonly Caffeine.Jni.JMethod getReuseAddress_mid10;

        private static readonly Caffeine.Jni.JMethod getSoTimeout_mid11;

        private static readonly Caffeine.Jni.JMethod isBound_mid12;

        private static readonly Caffeine.Jni.JMethod isClosed_mid13;

        private static readonly Caffeine.Jni.JMethod setReceiveBufferSize_mid14;

        private static readonly Caffeine.Jni.JMethod setReuseAddress_mid15;

        private static readonly Caffeine.Jni.JMethod setSoTimeout_mid16;

        private static readonly Caffeine.Jni.JMethod setSocketFactory_mid17;

        private static readonly Caffeine.Jni.JMethod toString_mid18;

    }
}
