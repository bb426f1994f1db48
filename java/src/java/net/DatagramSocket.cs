/*
 * Mirrors Java's UDP DatagramSocket for C# callers. The static constructor looks up the Java
 * class, four constructors, and the instance and static methods by name and JNI type signature,
 * caching each handle in a static readonly field. Every C# method then boxes its arguments into an
 * object array and invokes the matching handle on this object, or with no receiver for the static
 * factory setter. Object results come back wrapped in C# proxy types, and primitive results are
 * returned directly.
 */
using Caffeine.Jni;

namespace java.net {
    public class DatagramSocket: java.lang.Object, java.io.Closeable, java.lang.AutoCloseable {
        /// <summary>
        /// Java class handle behind this wrapper, which the JClass property also returns;
        /// MulticastSocket hides that property with its own class.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JMethod close_mid0;
        private static readonly JMethod bind_mid1;
        private static readonly JMethod getChannel_mid2;
        private static readonly JMethod getPort_mid3;
        private static readonly JMethod connect_mid4;
        private static readonly JMethod connect_mid5;
        private static readonly JMethod getInetAddress_mid6;
        private static readonly JMethod getLocalPort_mid7;
        private static readonly JMethod getLocalSocketAddress_mid8;
        private static readonly JMethod getReceiveBufferSize_mid9;
        private static readonly JMethod getReuseAddress_mid10;
        private static readonly JMethod getSoTimeout_mid11;
        private static readonly JMethod isBound_mid12;
        private static readonly JMethod isClosed_mid13;
        private static readonly JMethod setReceiveBufferSize_mid14;
        private static readonly JMethod setReuseAddress_mid15;
        private static readonly JMethod setSoTimeout_mid16;
        private static readonly JMethod getLocalAddress_mid17;
        private static readonly JMethod getRemoteSocketAddress_mid18;
        private static readonly JMethod getSendBufferSize_mid19;
        private static readonly JMethod getTrafficClass_mid20;
        private static readonly JMethod isConnected_mid21;
        private static readonly JMethod setSendBufferSize_mid22;
        private static readonly JMethod setTrafficClass_mid23;
        private static readonly JMethod disconnect_mid24;
        private static readonly JMethod receive_mid25;
        private static readonly JMethod send_mid26;
        private static readonly JMethod getBroadcast_mid27;
        private static readonly JMethod setBroadcast_mid28;
        private static readonly JMethod setDatagramSocketImplFactory_mid29;
        /// <summary>
        /// Runs once, before the type is first used, and all later calls reuse these handles. Each
        /// name and signature string here must therefore match the Java declaration exactly, type
        /// letters included.
        /// </summary>
        static DatagramSocket() {
            clazz = JClass.ForName("java/net/DatagramSocket");
            ctor0 = clazz.GetConstructor("(ILjava/net/InetAddress;)V");
            ctor1 = clazz.GetConstructor("(Ljava/net/SocketAddress;)V");
            ctor2 = clazz.GetConstructor("()V");
            // The single-int form, used by the one-int C# constructor; the ()V above is the
            // no-argument form.
            ctor3 = clazz.GetConstructor("(I)V");
            close_mid0 = clazz.GetMethod("close", "()V");
            bind_mid1 = clazz.GetMethod("bind", "(Ljava/net/SocketAddress;)V");
            getChannel_mid2 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/DatagramChannel;");
            getPort_mid3 = clazz.GetMethod("getPort", "()I");
            connect_mid4 = clazz.GetMethod("connect", "(Ljava/net/InetAddress;I)V");
            connect_mid5 = clazz.GetMethod("connect", "(Ljava/net/SocketAddress;)V");
            getInetAddress_mid6 = clazz.GetMethod("getInetAddress", "()Ljava/net/InetAddress;");
            getLocalPort_mid7 = clazz.GetMethod("getLocalPort", "()I");
            getLocalSocketAddress_mid8 = clazz.GetMethod("getLocalSocketAddress", "()Ljava/net/SocketAddress;");
            getReceiveBufferSize_mid9 = clazz.GetMethod("getReceiveBufferSize", "()I");
            getReuseAddress_mid10 = clazz.GetMethod("getReuseAddress", "()Z");
            getSoTimeout_mid11 = clazz.GetMethod("getSoTimeout", "()I");
            isBound_mid12 = clazz.GetMethod("isBound", "()Z");
            isClosed_mid13 = clazz.GetMethod("isClosed", "()Z");
            setReceiveBufferSize_mid14 = clazz.GetMethod("setReceiveBufferSize", "(I)V");
            setReuseAddress_mid15 = clazz.GetMethod("setReuseAddress", "(Z)V");
            setSoTimeout_mid16 = clazz.GetMethod("setSoTimeout", "(I)V");
            getLocalAddress_mid17 = clazz.GetMethod("getLocalAddress", "()Ljava/net/InetAddress;");
            getRemoteSocketAddress_mid18 = clazz.GetMethod("getRemoteSocketAddress", "()Ljava/net/SocketAddress;");
            getSendBufferSize_mid19 = clazz.GetMethod("getSendBufferSize", "()I");
            getTrafficClass_mid20 = clazz.GetMethod("getTrafficClass", "()I");
            isConnected_mid21 = clazz.GetMethod("isConnected", "()Z");
            setSendBufferSize_mid22 = clazz.GetMethod("setSendBufferSize", "(I)V");
            setTrafficClass_mid23 = clazz.GetMethod("setTrafficClass", "(I)V");
            disconnect_mid24 = clazz.GetMethod("disconnect", "()V");
            receive_mid25 = clazz.GetMethod("receive", "(Ljava/net/DatagramPacket;)V");
            send_mid26 = clazz.GetMethod("send", "(Ljava/net/DatagramPacket;)V");
            getBroadcast_mid27 = clazz.GetMethod("getBroadcast", "()Z");
            setBroadcast_mid28 = clazz.GetMethod("setBroadcast", "(Z)V");
            // Unlike the rest, this is a static lookup, because the Java method belongs to the
            // class; setDatagramSocketImplFactory below calls it with a null receiver.
            setDatagramSocketImplFactory_mid29 = clazz.GetStaticMethod("setDatagramSocketImplFactory", "(Ljava/net/DatagramSocketImplFactory;)V");
        }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Lets MulticastSocket supply its own Java constructor, so the JVM object it creates is a
        /// MulticastSocket rather than a plain DatagramSocket.
        /// </summary>
        protected DatagramSocket(JConstructor ctr, params object[] args)
            : base(ctr, args) { }
        /// <summary>
        /// Arguments go into the array in signature order, int first; reordering them would no
        /// longer match ctor0's (ILjava/net/InetAddress;)V.
        /// </summary>
        public DatagramSocket(int arg0,InetAddress arg1)
            : base(ctor0, new object[]{(object)arg0,arg1}) {}
        public DatagramSocket(SocketAddress arg0)
            : base(ctor1, new object[]{arg0}) {}
        public DatagramSocket()
            : base(ctor2, new object[]{}) {}
        public DatagramSocket(int arg0)
            : base(ctor3, new object[]{(object)arg0}) {}
        /// <summary>
        /// Wraps an existing Java socket reference instead of constructing a new Java object.
        /// </summary>
        public DatagramSocket(JObject other) : base(other) {}
        /// <summary>
        /// Forwards to the Java close on this socket; isClosed below reports the state back through
        /// a separate call.
        /// </summary>
        public virtual void close() {
            close_mid0.CallVoid(this, new object[]{});
        }
        public virtual void bind(SocketAddress arg0) {
            bind_mid1.CallVoid(this,new object[]{arg0});
        }
        public virtual int getPort() {
            return getPort_mid3.CallInt(this, new object[]{});
        }
        /// <summary>
        /// The two connect overloads map to separate handles: connect_mid4 takes an address plus an
        /// int port, and connect_mid5 takes a SocketAddress. Which handle runs depends on the C#
        /// overload chosen at compile time.
        /// </summary>
        public virtual void connect(InetAddress arg0,int arg1) {
            connect_mid4.CallVoid(this,new object[]{arg0,(object)arg1});
        }
        public virtual void connect(SocketAddress arg0) {
            connect_mid5.CallVoid(this,new object[]{arg0});
        }
        public virtual InetAddress getInetAddress() {
            // InetAddress results are wrapped directly, while the socket-address results below use
            // SocketAddressJNIImpl; either way, each call builds a new wrapper.
            var __return = new InetAddress(getInetAddress_mid6.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual int getLocalPort() {
            return getLocalPort_mid7.CallInt(this, new object[]{});
        }
        public virtual SocketAddress getLocalSocketAddress() {
            // Java's SocketAddress is abstract, so the reference is wrapped in the
            // SocketAddressJNIImpl proxy type.
            var __return = new SocketAddressJNIImpl(getLocalSocketAddress_mid8.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual int getReceiveBufferSize() {
            return getReceiveBufferSize_mid9.CallInt(this, new object[]{});
        }
        public virtual bool getReuseAddress() {
            return getReuseAddress_mid10.CallBoolean(this, new object[]{});
        }
        public virtual int getSoTimeout() {
            return getSoTimeout_mid11.CallInt(this, new object[]{});
        }
        public virtual bool isBound() {
            return isBound_mid12.CallBoolean(this, new object[]{});
        }
        public virtual bool isClosed() {
            return isClosed_mid13.CallBoolean(this, new object[]{});
        }
        public virtual void setReceiveBufferSize(int arg0) {
            // The int is boxed into the array as the single argument that the (I)V signature
            // expects.
            setReceiveBufferSize_mid14.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual void setReuseAddress(bool arg0) {
            setReuseAddress_mid15.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual void setSoTimeout(int arg0) {
            // The timeout is passed through unchanged, with no range check on the C# side, so any
            // validation is left to the Java method.
            setSoTimeout_mid16.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual InetAddress getLocalAddress() {
            var __return = new InetAddress(getLocalAddress_mid17.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual SocketAddress getRemoteSocketAddress() {
            // Wrapped the same way as getLocalSocketAddress, but this handle reads the remote end
            // set by connect.
            var __return = new SocketAddressJNIImpl(getRemoteSocketAddress_mid18.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual int getSendBufferSize() {
            return getSendBufferSize_mid19.CallInt(this, new object[]{});
        }
        public virtual int getTrafficClass() {
            return getTrafficClass_mid20.CallInt(this, new object[]{});
        }
        public virtual bool isConnected() {
            return isConnected_mid21.CallBoolean(this, new object[]{});
        }
        public virtual void setSendBufferSize(int arg0) {
            setSendBufferSize_mid22.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual void setTrafficClass(int arg0) {
            // The traffic class is an int in both the getter and the setter, and it passes
            // unchanged in either direction.
            setTrafficClass_mid23.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual void disconnect() {
            // Calls the Java disconnect on this socket; isConnected above reads the connection
            // state back through its own handle.
            disconnect_mid24.CallVoid(this, new object[]{});
        }
        public virtual void receive(DatagramPacket arg0) {
            // The packet wrapper is passed as the sole argument, so the Java receive fills the
            // Java packet object it refers to.
            receive_mid25.CallVoid(this,new object[]{arg0});
        }
        public virtual void send(DatagramPacket arg0) {
            // Sends through the one-argument handle; MulticastSocket adds a two-argument send,
            // with a byte TTL, that uses a handle of its own.
            send_mid26.CallVoid(this,new object[]{arg0});
        }
        public virtual bool getBroadcast() {
            return getBroadcast_mid27.CallBoolean(this, new object[]{});
        }
        public virtual void setBroadcast(bool arg0) {
            // The boolean is boxed and matched to the (Z)V signature.
            setBroadcast_mid28.CallVoid(this,new object[]{(object)arg0});
        }
        public static void setDatagramSocketImplFactory(DatagramSocketImplFactory arg0) {
            // A static call with a null receiver, because the Java method acts on the class rather
            // than on a socket instance.
            setDatagramSocketImplFactory_mid29.CallVoid(null,new object[]{arg0});
        }
    }
}
