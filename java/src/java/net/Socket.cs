/*
 * Wraps a Java java.net.Socket so C# code can connect, move data, shut down and tune a TCP
 * connection through Caffeine.Jni. A static constructor resolves the Java class, eight constructor
 * handles and the method handles once, by name and JNI descriptor. The constructors pick a handle
 * by C# overload, and the methods forward to the matching handle with this object as the receiver.
 * Streams and addresses come back as new wrapper objects, while ints and booleans are returned as
 * they are. ServerSocket.accept builds instances of this class from accepted Java sockets.
 */
namespace java.net {
    public class Socket : java.lang.Object, java.io.Closeable, java.lang.AutoCloseable {

        private static readonly Caffeine.Jni.JClass clazz;

        static Socket() {
            // The class must be resolved before the handle lookups that follow, because each of
            // them is made on clazz.
            clazz = Caffeine.Jni.JClass.ForName("java/net/Socket");
            // ctor0 to ctor7 differ only in descriptor. This one takes a host string, a port, a
            // local address and a local port, while ctor1 has the same shape with an InetAddress
            // host.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;ILjava/net/InetAddress;I)V");
            ctor1 = clazz.GetConstructor("(Ljava/net/InetAddress;ILjava/net/InetAddress;I)V");
            // The Z in "(Ljava/lang/String;IZ)V" marks a boolean third argument, which matches the
            // bool in the C# constructor that uses ctor2.
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;IZ)V");
            ctor3 = clazz.GetConstructor("(Ljava/net/InetAddress;IZ)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/net/Proxy;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;I)V");
            ctor7 = clazz.GetConstructor("(Ljava/net/InetAddress;I)V");
            close_mid0 = clazz.GetMethod("close", "()V");
            bind_mid1 = clazz.GetMethod("bind", "(Ljava/net/SocketAddress;)V");
            getChannel_mid2 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/SocketChannel;");
            getInputStream_mid3 = clazz.GetMethod("getInputStream", "()Ljava/io/InputStream;");
            getPort_mid4 = clazz.GetMethod("getPort", "()I");
            connect_mid5 = clazz.GetMethod("connect", "(Ljava/net/SocketAddress;)V");
            // The two connect handles share a name and differ by descriptor; the second takes an
            // extra int after the address.
            connect_mid6 = clazz.GetMethod("connect", "(Ljava/net/SocketAddress;I)V");
            getOutputStream_mid7 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
            getInetAddress_mid8 = clazz.GetMethod("getInetAddress", "()Ljava/net/InetAddress;");
            getLocalPort_mid9 = clazz.GetMethod("getLocalPort", "()I");
            sendUrgentData_mid10 = clazz.GetMethod("sendUrgentData", "(I)V");
            setPerformancePreferences_mid11 = clazz.GetMethod("setPerformancePreferences", "(III)V");
            shutdownInput_mid12 = clazz.GetMethod("shutdownInput", "()V");
            shutdownOutput_mid13 = clazz.GetMethod("shutdownOutput", "()V");
            getLocalSocketAddress_mid14 = clazz.GetMethod("getLocalSocketAddress", "()Ljava/net/SocketAddress;");
            getReceiveBufferSize_mid15 = clazz.GetMethod("getReceiveBufferSize", "()I");
            getReuseAddress_mid16 = clazz.GetMethod("getReuseAddress", "()Z");
            getSoTimeout_mid17 = clazz.GetMethod("getSoTimeout", "()I");
            isBound_mid18 = clazz.GetMethod("isBound", "()Z");
            isClosed_mid19 = clazz.GetMethod("isClosed", "()Z");
            setReceiveBufferSize_mid20 = clazz.GetMethod("setReceiveBufferSize", "(I)V");
            setReuseAddress_mid21 = clazz.GetMethod("setReuseAddress", "(Z)V");
            setSoTimeout_mid22 = clazz.GetMethod("setSoTimeout", "(I)V");
            getLocalAddress_mid23 = clazz.GetMethod("getLocalAddress", "()Ljava/net/InetAddress;");
            getKeepAlive_mid24 = clazz.GetMethod("getKeepAlive", "()Z");
            getOOBInline_mid25 = clazz.GetMethod("getOOBInline", "()Z");
            getRemoteSocketAddress_mid26 = clazz.GetMethod("getRemoteSocketAddress", "()Ljava/net/SocketAddress;");
            getSendBufferSize_mid27 = clazz.GetMethod("getSendBufferSize", "()I");
            getSoLinger_mid28 = clazz.GetMethod("getSoLinger", "()I");
            getTcpNoDelay_mid29 = clazz.GetMethod("getTcpNoDelay", "()Z");
            getTrafficClass_mid30 = clazz.GetMethod("getTrafficClass", "()I");
            isConnected_mid31 = clazz.GetMethod("isConnected", "()Z");
            isInputShutdown_mid32 = clazz.GetMethod("isInputShutdown", "()Z");
            isOutputShutdown_mid33 = clazz.GetMethod("isOutputShutdown", "()Z");
            setKeepAlive_mid34 = clazz.GetMethod("setKeepAlive", "(Z)V");
            setOOBInline_mid35 = clazz.GetMethod("setOOBInline", "(Z)V");
            setSendBufferSize_mid36 = clazz.GetMethod("setSendBufferSize", "(I)V");
            setSoLinger_mid37 = clazz.GetMethod("setSoLinger", "(ZI)V");
            // Resolved as static, so its wrapper passes null as the receiver.
            setSocketImplFactory_mid38 = clazz.GetStaticMethod("setSocketImplFactory", "(Ljava/net/SocketImplFactory;)V");
            setTcpNoDelay_mid39 = clazz.GetMethod("setTcpNoDelay", "(Z)V");
            setTrafficClass_mid40 = clazz.GetMethod("setTrafficClass", "(I)V");
            toString_mid41 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Arguments go into the object array in the order the ctor0 descriptor lists them: remote
        /// host, remote port, local address, local port.
        /// </summary>
        public Socket(java.lang.String arg0, int arg1, InetAddress arg2, int arg3) : base(ctor0, new object[]{arg0, arg1, arg2, arg3}) {}

        public Socket(InetAddress arg0, int arg1, InetAddress arg2, int arg3) : base(ctor1, new object[]{arg0, arg1, arg2, arg3}) {}

        /// <summary>
        /// A call such as new Socket(host, 80, true) resolves here and reaches Java through ctor2.
        /// The string and InetAddress forms are told apart by the C# type of the first argument.
        /// </summary>
        public Socket(java.lang.String arg0, int arg1, bool arg2) : base(ctor2, new object[]{arg0, arg1, arg2}) {}

        public Socket(InetAddress arg0, int arg1, bool arg2) : base(ctor3, new object[]{arg0, arg1, arg2}) {}

        /// <summary>
        /// Creates a Java socket with no remote end, on which connect or bind can then be called.
        /// </summary>
        public Socket() : base(ctor4, new object[]{}) {}

        public Socket(Proxy arg0) : base(ctor5, new object[]{arg0}) {}

        public Socket(java.lang.String arg0, int arg1) : base(ctor6, new object[]{arg0, arg1}) {}

        public Socket(InetAddress arg0, int arg1) : base(ctor7, new object[]{arg0, arg1}) {}

        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments to the base object
        /// constructor.
        /// </summary>
        protected Socket(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Adopts an existing Java Socket reference without running a Java constructor;
        /// ServerSocket.accept uses this to wrap each accepted connection.
        /// </summary>
        public Socket(Caffeine.Jni.JObject other) : base(other) {}

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        public virtual void close() { close_mid0.CallVoid(this); }

        public virtual void bind(SocketAddress arg0) { bind_mid1.CallVoid(this, arg0); }

        /// <summary>
        /// The Java stream is wrapped in InputStreamJNIImpl, and each call makes a new wrapper
        /// around whatever the Java side returns.
        /// </summary>
        public virtual java.io.InputStream getInputStream() { return new java.io.InputStreamJNIImpl(getInputStream_mid3.CallObject(this)); }

        /// <summary>
        /// getPort reads the remote port and getLocalPort the local one; both come back directly as
        /// an int from CallInt.
        /// </summary>
        public virtual int getPort() { return getPort_mid4.CallInt(this); }

        public virtual void connect(SocketAddress arg0) { connect_mid5.CallVoid(this, arg0); }

        /// <summary>
        /// The int after the address is forwarded unchanged through connect_mid6, while the
        /// one-argument overload uses connect_mid5.
        /// </summary>
        public virtual void connect(SocketAddress arg0, int arg1) { connect_mid6.CallVoid(this, arg0, arg1); }

        /// <summary>
        /// Works like getInputStream, but wraps the Java stream in a new OutputStreamJNIImpl.
        /// </summary>
        public virtual java.io.OutputStream getOutputStream() { return new java.io.OutputStreamJNIImpl(getOutputStream_mid7.CallObject(this)); }

        /// <summary>
        /// Remote and local addresses come back as new InetAddress wrappers, so two calls give
        /// different C# objects even for one Java address.
        /// </summary>
        public virtual InetAddress getInetAddress() { return new InetAddress(getInetAddress_mid8.CallObject(this)); }

        public virtual int getLocalPort() { return getLocalPort_mid9.CallInt(this); }

        public virtual void sendUrgentData(int arg0) { sendUrgentData_mid10.CallVoid(this, arg0); }

        public virtual void setPerformancePreferences(int arg0, int arg1, int arg2) { setPerformancePreferences_mid11.CallVoid(this, arg0, arg1, arg2); }

        /// <summary>
        /// shutdownInput and shutdownOutput each forward to their own handle with no arguments;
        /// isInputShutdown and isOutputShutdown read the resulting state back.
        /// </summary>
        public virtual void shutdownInput() { shutdownInput_mid12.CallVoid(this); }

        public virtual void shutdownOutput() { shutdownOutput_mid13.CallVoid(this); }

        public virtual SocketAddress getLocalSocketAddress() { return new SocketAddressJNIImpl(getLocalSocketAddress_mid14.CallObject(this)); }

        public virtual int getReceiveBufferSize() { return getReceiveBufferSize_mid15.CallInt(this); }

        public virtual bool getReuseAddress() { return getReuseAddress_mid16.CallBoolean(this); }

        public virtual int getSoTimeout() { return getSoTimeout_mid17.CallInt(this); }

        public virtual bool isBound() { return isBound_mid18.CallBoolean(this); }

        public virtual bool isClosed() { return isClosed_mid19.CallBoolean(this); }

        public virtual void setReceiveBufferSize(int arg0) { setReceiveBufferSize_mid20.CallVoid(this, arg0); }

        public virtual void setReuseAddress(bool arg0) { setReuseAddress_mid21.CallVoid(this, arg0); }

        public virtual void setSoTimeout(int arg0) { setSoTimeout_mid22.CallVoid(this, arg0); }

        public virtual InetAddress getLocalAddress() { return new InetAddress(getLocalAddress_mid23.CallObject(this)); }

        /// <summary>
        /// Boolean options such as keep-alive, OOB inline and TCP no-delay are read through
        /// CallBoolean and set through "(Z)V" handles, with the bool passed unchanged.
        /// </summary>
        public virtual bool getKeepAlive() { return getKeepAlive_mid24.CallBoolean(this); }

        public virtual bool getOOBInline() { return getOOBInline_mid25.CallBoolean(this); }

        /// <summary>
        /// As with getLocalSocketAddress, the result is wrapped in the concrete
        /// SocketAddressJNIImpl.
        /// </summary>
        public virtual SocketAddress getRemoteSocketAddress() { return new SocketAddressJNIImpl(getRemoteSocketAddress_mid26.CallObject(this)); }

        public virtual int getSendBufferSize() { return getSendBufferSize_mid27.CallInt(this); }

        public virtual int getSoLinger() { return getSoLinger_mid28.CallInt(this); }

        public virtual bool getTcpNoDelay() { return getTcpNoDelay_mid29.CallBoolean(this); }

        /// <summary>
        /// Integer options such as traffic class, linger time and buffer sizes are read through
        /// CallInt with no conversion.
        /// </summary>
        public virtual int getTrafficClass() { return getTrafficClass_mid30.CallInt(this); }

        public virtual bool isConnected() { return isConnected_mid31.CallBoolean(this); }

        public virtual bool isInputShutdown() { return isInputShutdown_mid32.CallBoolean(this); }

        public virtual bool isOutputShutdown() { return isOutputShutdown_mid33.CallBoolean(this); }

        public virtual void setKeepAlive(bool arg0) { setKeepAlive_mid34.CallVoid(this, arg0); }

        public virtual void setOOBInline(bool arg0) { setOOBInline_mid35.CallVoid(this, arg0); }

        public virtual void setSendBufferSize(int arg0) { setSendBufferSize_mid36.CallVoid(this, arg0); }

        /// <summary>
        /// The bool and the int are forwarded in that order to match the "(ZI)V" descriptor of
        /// setSoLinger_mid37.
        /// </summary>
        public virtual void setSoLinger(bool arg0, int arg1) { setSoLinger_mid37.CallVoid(this, arg0, arg1); }

        /// <summary>
        /// Static Java method, so null takes the place of the receiver.
        /// </summary>
        public static void setSocketImplFactory(SocketImplFactory arg0) { setSocketImplFactory_mid38.CallVoid(null, arg0); }

        public virtual void setTcpNoDelay(bool arg0) { setTcpNoDelay_mid39.CallVoid(this, arg0); }

        public virtual void setTrafficClass(int arg0) { setTrafficClass_mid40.CallVoid(this, arg0); }

        /// <summary>
        /// Overrides the base toString with the Java socket's own toString, wrapped in a new
        /// java.lang.String.
        /// </summary>
        public override java.lang.String toString() { return new java.lang.String(toString_mid41.CallObject(this)); }

        /// <summary>
        /// Constructor and method handles are static readonly and are assigned only in the static
        /// constructor, which finishes before any instance of this class is created or used.
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor0;

        private static readonly Caffeine.Jni.JConstructor ctor1;

        private static readonly Caffeine.Jni.JConstructor ctor2;

        private static readonly Caffeine.Jni.JConstructor ctor3;

        private static readonly Caffeine.Jni.JConstructor ctor4;

        private static readonly Caffeine.Jni.JConstructor ctor5;

        private static readonly Caffeine.Jni.JConstructor ctor6;

        private static readonly Caffeine.Jni.JConstructor ctor7;

        /// <summary>
        /// The numeric suffixes on the method handle fields follow the order of the lookups in the
        /// static constructor, from close_mid0 to toString_mid41.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod close_mid0;

        private static readonly Caffeine.Jni.JMethod bind_mid1;

        private static readonly Caffeine.Jni.JMethod getChannel_mid2;

        private static readonly Caffeine.Jni.JMethod getInputStream_mid3;

        private static readonly Caffeine.Jni.JMethod getPort_mid4;

        private static readonly Caffeine.Jni.JMethod connect_mid5;

        private static readonly Caffeine.Jni.JMethod connect_mid6;

        private static readonly Caffeine.Jni.JMethod getOutputStream_mid7;

        private static readonly Caffeine.Jni.JMethod getInetAddress_mid8;

        private static readonly Caffeine.Jni.JMethod getLocalPort_mid9;

        private static readonly Caffeine.Jni.JMethod sendUrgentData_mid10;

        private static readonly Caffeine.Jni.JMethod setPerformancePreferences_mid11;

        private static readonly Caffeine.Jni.JMethod shutdownInput_mid12;

        private static readonly Caffeine.Jni.JMethod shutdownOutput_mid13;

        private static readonly Caffeine.Jni.JMethod getLocalSocketAddress_mid14;

        private static readonly Caffeine.Jni.JMethod getReceiveBufferSize_mid15;

        private static readonly Caffeine.Jni.JMethod getReuseAddress_mid16;

        private static readonly Caffeine.Jni.JMethod getSoTimeout_mid17;

        private static readonly Caffeine.Jni.JMethod isBound_mid18;

        private static readonly Caffeine.Jni.JMethod isClosed_mid19;

        private static readonly Caffeine.Jni.JMethod setReceiveBufferSize_mid20;

        private static readonly Caffeine.Jni.JMethod setReuseAddress_mid21;

        private static readonly Caffeine.Jni.JMethod setSoTimeout_mid22;

        private static readonly Caffeine.Jni.JMethod getLocalAddress_mid23;

        private static readonly Caffeine.Jni.JMethod getKeepAlive_mid24;

        private static readonly Caffeine.Jni.JMethod getOOBInline_mid25;

        private static readonly Caffeine.Jni.JMethod getRemoteSocketAddress_mid26;

        private static readonly Caffeine.Jni.JMethod getSendBufferSize_mid27;

        private static readonly Caffeine.Jni.JMethod getSoLinger_mid28;

        private static readonly Caffeine.Jni.JMethod getTcpNoDelay_mid29;

        private static readonly Caffeine.Jni.JMethod getTrafficClass_mid30;

        private static readonly Caffeine.Jni.JMethod isConnected_mid31;

        private static readonly Caffeine.Jni.JMethod isInputShutdown_mid32;

        private static readonly Caffeine.Jni.JMethod isOutputShutdown_mid33;

        private static readonly Caffeine.Jni.JMethod setKeepAlive_mid34;

        private static readonly Caffeine.Jni.JMethod setOOBInline_mid35;

        private static readonly Caffeine.Jni.JMethod setSendBufferSize_mid36;

        private static readonly Caffeine.Jni.JMethod setSoLinger_mid37;

        private static readonly Caffeine.Jni.JMethod setSocketImplFactory_mid38;

        private static readonly Caffeine.Jni.JMethod setTcpNoDelay_mid39;

        private static readonly Caffeine.Jni.JMethod setTrafficClass_mid40;

        private static readonly Caffeine.Jni.JMethod toString_mid41;

    }
}
