/*
 * Extends the DatagramSocket binding with Java's multicast operations: joining and leaving groups,
 * time-to-live, loopback mode and the outgoing interface. It caches its own class and method
 * handles in a static constructor and passes its Java constructors up through DatagramSocket's
 * protected constructor. It inherits that class's wrappers for ordinary send, receive and socket
 * options.
 */
using Caffeine.Jni;

namespace java.net {
    public class MulticastSocket: DatagramSocket {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod getTimeToLive_mid0;
        private static readonly JMethod getInterface_mid1;
        private static readonly JMethod send_mid2;
        private static readonly JMethod getTTL_mid3;
        private static readonly JMethod joinGroup_mid4;
        private static readonly JMethod joinGroup_mid5;
        private static readonly JMethod leaveGroup_mid6;
        private static readonly JMethod leaveGroup_mid7;
        private static readonly JMethod setTTL_mid8;
        private static readonly JMethod setTimeToLive_mid9;
        private static readonly JMethod getLoopbackMode_mid10;
        private static readonly JMethod getNetworkInterface_mid11;
        private static readonly JMethod setInterface_mid12;
        private static readonly JMethod setLoopbackMode_mid13;
        private static readonly JMethod setNetworkInterface_mid14;
        static MulticastSocket() {
            clazz = JClass.ForName("java/net/MulticastSocket");
            ctor0 = clazz.GetConstructor("(Ljava/net/SocketAddress;)V");
            ctor1 = clazz.GetConstructor("(I)V");
            ctor2 = clazz.GetConstructor("()V");
            getTimeToLive_mid0 = clazz.GetMethod("getTimeToLive", "()I");
            getInterface_mid1 = clazz.GetMethod("getInterface", "()Ljava/net/InetAddress;");
            // B is the JNI letter for a Java byte, so this send takes a packet plus a byte TTL.
            send_mid2 = clazz.GetMethod("send", "(Ljava/net/DatagramPacket;B)V");
            getTTL_mid3 = clazz.GetMethod("getTTL", "()B");
            // Handle numbers do not follow one order across the two overload pairs: joinGroup_mid4
            // is the SocketAddress form, and so is leaveGroup_mid7. Match handles by signature,
            // not by number.
            joinGroup_mid4 = clazz.GetMethod("joinGroup", "(Ljava/net/SocketAddress;Ljava/net/NetworkInterface;)V");
            joinGroup_mid5 = clazz.GetMethod("joinGroup", "(Ljava/net/InetAddress;)V");
            leaveGroup_mid6 = clazz.GetMethod("leaveGroup", "(Ljava/net/InetAddress;)V");
            leaveGroup_mid7 = clazz.GetMethod("leaveGroup", "(Ljava/net/SocketAddress;Ljava/net/NetworkInterface;)V");
            setTTL_mid8 = clazz.GetMethod("setTTL", "(B)V");
            setTimeToLive_mid9 = clazz.GetMethod("setTimeToLive", "(I)V");
            getLoopbackMode_mid10 = clazz.GetMethod("getLoopbackMode", "()Z");
            getNetworkInterface_mid11 = clazz.GetMethod("getNetworkInterface", "()Ljava/net/NetworkInterface;");
            setInterface_mid12 = clazz.GetMethod("setInterface", "(Ljava/net/InetAddress;)V");
            setLoopbackMode_mid13 = clazz.GetMethod("setLoopbackMode", "(Z)V");
            setNetworkInterface_mid14 = clazz.GetMethod("setNetworkInterface", "(Ljava/net/NetworkInterface;)V");
        }
        public static new JClass JClass { get { return clazz; } }
        /// <summary>
        /// Passes a caller-chosen Java constructor up through DatagramSocket, which keeps this
        /// class open to further subclasses in the same way.
        /// </summary>
        protected MulticastSocket(JConstructor ctr, params object[] args)
            : base(ctr, args) { }
        public MulticastSocket(SocketAddress arg0)
            : base(ctor0, new object[]{arg0}) {}
        public MulticastSocket(int arg0)
            : base(ctor1, new object[]{(object)arg0}) {}
        public MulticastSocket()
            : base(ctor2, new object[]{}) {}
        public MulticastSocket(JObject other) : base(other) {}
        public virtual int getTimeToLive() {
            // Int counterpart of getTTL; an int holds the full 0..255 range without the sign wrap
            // an sbyte has.
            return getTimeToLive_mid0.CallInt(this, new object[]{});
        }
        public virtual InetAddress getInterface() {
            var __return = new InetAddress(getInterface_mid1.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual void send(DatagramPacket arg0,byte arg1) {
            // The byte is boxed after the packet to match (Ljava/net/DatagramPacket;B)V; this
            // overload sits beside the inherited one-argument send.
            send_mid2.CallVoid(this,new object[]{arg0,(object)arg1});
        }
        public virtual sbyte getTTL() {
            // Java bytes are signed, so the result is an sbyte in -128..127. To read a negative
            // value as unsigned, add 256; for example, -56 + 256 = 200.
            return getTTL_mid3.CallByte(this, new object[]{});
        }
        public virtual void joinGroup(SocketAddress arg0,NetworkInterface arg1) {
            // The group address and the network interface are passed in that order, matching the
            // two-argument signature.
            joinGroup_mid4.CallVoid(this,new object[]{arg0,arg1});
        }
        public virtual void joinGroup(InetAddress arg0) {
            joinGroup_mid5.CallVoid(this,new object[]{arg0});
        }
        public virtual void leaveGroup(InetAddress arg0) {
            leaveGroup_mid6.CallVoid(this,new object[]{arg0});
        }
        public virtual void leaveGroup(SocketAddress arg0,NetworkInterface arg1) {
            leaveGroup_mid7.CallVoid(this,new object[]{arg0,arg1});
        }
        public virtual void setTTL(byte arg0) {
            // Takes an unsigned C# byte (0..255), while getTTL returns a signed sbyte, so copying
            // a value from one to the other needs an explicit cast.
            setTTL_mid8.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual void setTimeToLive(int arg0) {
            setTimeToLive_mid9.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual bool getLoopbackMode() {
            return getLoopbackMode_mid10.CallBoolean(this, new object[]{});
        }
        public virtual NetworkInterface getNetworkInterface() {
            // NetworkInterface is wrapped directly, with a new wrapper on each call, like
            // InetAddress in getInterface.
            var __return = new NetworkInterface(getNetworkInterface_mid11.CallObject(this, new object[]{}));
            return __return;
        }
        public virtual void setInterface(InetAddress arg0) {
            setInterface_mid12.CallVoid(this,new object[]{arg0});
        }
        public virtual void setLoopbackMode(bool arg0) {
            // The flag is boxed into the (Z)V call, and getLoopbackMode reads it back through a
            // separate handle.
            setLoopbackMode_mid13.CallVoid(this,new object[]{(object)arg0});
        }
        public virtual void setNetworkInterface(NetworkInterface arg0) {
            setNetworkInterface_mid14.CallVoid(this,new object[]{arg0});
        }
    }
}
