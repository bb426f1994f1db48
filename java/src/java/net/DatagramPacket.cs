namespace java.net {
    /// <summary>
    /// Wraps one Java DatagramPacket; every member forwards to the JVM object, so state lives on
    /// the Java side and the .NET instance holds only the reference.
    /// </summary>
    public sealed class DatagramPacket : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JConstructor ctor4;
        private static readonly Caffeine.Jni.JConstructor ctor5;
        private static readonly Caffeine.Jni.JMethod getLength_mid0;
        private static readonly Caffeine.Jni.JMethod getAddress_mid1;
        private static readonly Caffeine.Jni.JMethod setLength_mid2;
        private static readonly Caffeine.Jni.JMethod getOffset_mid3;
        private static readonly Caffeine.Jni.JMethod getPort_mid4;
        private static readonly Caffeine.Jni.JMethod getData_mid5;
        private static readonly Caffeine.Jni.JMethod setPort_mid6;
        private static readonly Caffeine.Jni.JMethod setData_mid7;
        private static readonly Caffeine.Jni.JMethod setData_mid8;
        private static readonly Caffeine.Jni.JMethod setAddress_mid9;
        private static readonly Caffeine.Jni.JMethod getSocketAddress_mid10;
        private static readonly Caffeine.Jni.JMethod setSocketAddress_mid11;
        /// <summary>
        /// Runs once per AppDomain before first use; if the class or any signature is not found,
        /// the type initializer fails and every later use of this type throws.
        /// </summary>
        static DatagramPacket() {
            clazz = Caffeine.Jni.JClass.ForName("java/net/DatagramPacket");
            ctor0 = clazz.GetConstructor("([BILjava/net/SocketAddress;)V");
            ctor1 = clazz.GetConstructor("([BILjava/net/InetAddress;I)V");
            // Differs from ctor0 only by the extra I, an offset placed before the length.
            ctor2 = clazz.GetConstructor("([BIILjava/net/SocketAddress;)V");
            ctor3 = clazz.GetConstructor("([BII)V");
            ctor4 = clazz.GetConstructor("([BI)V");
            ctor5 = clazz.GetConstructor("([BIILjava/net/InetAddress;I)V");
            getLength_mid0 = clazz.GetMethod("getLength", "()I");
            getAddress_mid1 = clazz.GetMethod("getAddress", "()Ljava/net/InetAddress;");
            setLength_mid2 = clazz.GetMethod("setLength", "(I)V");
            getOffset_mid3 = clazz.GetMethod("getOffset", "()I");
            getPort_mid4 = clazz.GetMethod("getPort", "()I");
            getData_mid5 = clazz.GetMethod("getData", "()[B");
            setPort_mid6 = clazz.GetMethod("setPort", "(I)V");
            setData_mid7 = clazz.GetMethod("setData", "([B)V");
            // Two setData overloads share a name, so they are told apart only by descriptor: ([B)V
            // versus ([BII)V.
            setData_mid8 = clazz.GetMethod("setData", "([BII)V");
            setAddress_mid9 = clazz.GetMethod("setAddress", "(Ljava/net/InetAddress;)V");
            getSocketAddress_mid10 = clazz.GetMethod("getSocketAddress", "()Ljava/net/SocketAddress;");
            setSocketAddress_mid11 = clazz.GetMethod("setSocketAddress", "(Ljava/net/SocketAddress;)V");
        }
        /// <summary>
        /// Java int parameters are boxed as object so the argument array carries them by type to
        /// the matching descriptor.
        /// </summary>
        public DatagramPacket(byte[] arg0, int arg1, SocketAddress arg2) : base(ctor0, new object[]{arg0, (object)arg1, arg2}) {
        }
        public DatagramPacket(byte[] arg0, int arg1, InetAddress arg2, int arg3) : base(ctor1, new object[]{arg0, (object)arg1, arg2, (object)arg3}) {
        }
        public DatagramPacket(byte[] arg0, int arg1, int arg2, SocketAddress arg3) : base(ctor2, new object[]{arg0, (object)arg1, (object)arg2, arg3}) {
        }
        public DatagramPacket(byte[] arg0, int arg1, int arg2) : base(ctor3, new object[]{arg0, (object)arg1, (object)arg2}) {
        }
        public DatagramPacket(byte[] arg0, int arg1) : base(ctor4, new object[]{arg0, (object)arg1}) {
        }
        /// <summary>
        /// Argument order follows the descriptor: buffer, offset, length, address, port; swapping
        /// the two ints still binds but passes the wrong values.
        /// </summary>
        public DatagramPacket(byte[] arg0, int arg1, int arg2, InetAddress arg3, int arg4) : base(ctor5, new object[]{arg0, (object)arg1, (object)arg2, arg3, (object)arg4}) {
        }
        /// <summary>
        /// Lets subclasses pick a constructor handle and arguments directly; the count and types
        /// must fit that handle's descriptor.
        /// </summary>
        protected DatagramPacket(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>Implementing constructor. No JVM side effect.</summary>
        public DatagramPacket(Caffeine.Jni.JObject other) : base(other) {
        }
        /// <summary>Internal JCS Methods</summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>Returns the length of the data packet, to be sent or received. </summary>
        /// <returns>The <code>int</code> representing the length of the data packet.</returns>
        public int getLength() {
            int a = getLength_mid0.CallInt((Caffeine.Jni.JObject)this, new object[0]);
            return a;
        }
        /// <summary>Returns the IP address of the machine to which this datagram is being sent or from which the datagram was received. </summary>
        /// <returns>      the IP address of the machine to which this datagram is being sent or from which the datagram was received. </returns>
        public InetAddress getAddress() {
            // The returned reference is wrapped without a null check, so a packet with no address
            // still yields an InetAddress wrapper.
            InetAddress a = new InetAddress(getAddress_mid1.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return a;
        }
        /// <summary>Set the length for this packet. </summary>
        /// <param name="length">The new length for this packet. </param>
        public void setLength(int arg0) {
            // Copies into locals add no behavior; the one-slot array must hold exactly the single
            // int setLength expects.
            Caffeine.Jni.JMethod b = setLength_mid2;
            DatagramPacket c = this;
            object[] a = new object[1];
            a[0] = arg0;
            b.CallVoid((Caffeine.Jni.JObject)c, a);
        }
        /// <summary>Returns the offset of the data to be sent or the offset of the data received. </summary>
        /// <returns> the <code>int</code> value representing the offset.</returns>
        public int getOffset() {
            int a = getOffset_mid3.CallInt((Caffeine.Jni.JObject)this, new object[0]);
            return a;
        }
        /// <summary>Returns the port number on the remote host to which this datagram is being sent or from which the datagram was received. </summary>
        /// <returns>      the port number on the remote host to which this datagram is being sent or from which the datagram was received. </returns>
        public int getPort() {
            int a = getPort_mid4.CallInt((Caffeine.Jni.JObject)this, new object[0]);
            return a;
        }
        /// <summary>Returns the data buffer. </summary>
        /// <returns>      The data received or the data to be sent. </returns>
        public byte[] getData() {
            // The Java byte[] comes back as a generic object reference and is rewrapped as a byte
            // array before its elements are read.
            Caffeine.Jni.JByteArray b = new Caffeine.Jni.JByteArray(getData_mid5.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            // Elements gives the .NET view of the Java array; whether later writes reach the
            // packet's Java buffer depends on how JByteArray copies, so call setData to push
            // changes.
            return (byte[])(object)((Caffeine.Jni.JArray)b).Elements;
        }
        /// <summary>Set the port for this packet. </summary>
        /// <param name="port">The new port for this packet.</param>
        public void setPort(int arg0) {
            Caffeine.Jni.JMethod b = setPort_mid6;
            DatagramPacket c = this;
            object[] a = new object[1];
            a[0] = arg0;
            b.CallVoid((Caffeine.Jni.JObject)c, a);
        }
        /// <summary>Set the data buffer for this packet. </summary>
        /// <param name="buf">the byte buffer to set as the data buffer for this packet.</param>
        public void setData(byte[] arg0) {
            Caffeine.Jni.JMethod b = setData_mid7;
            DatagramPacket c = this;
            object[] a = new object[1];
            a[0] = arg0;
            b.CallVoid((Caffeine.Jni.JObject)c, a);
        }
        /// <summary>Set the data buffer for this packet.</summary>
        /// <param name="buf">the byte buffer to set as the data buffer for this packet.</param>
        public void setData(byte[] arg0, int arg1, int arg2) {
            // Slot order must be buffer, offset, length to fit ([BII)V.
            Caffeine.Jni.JMethod b = setData_mid8;
            DatagramPacket c = this;
            object[] a = new object[3];
            a[0] = arg0;
            a[1] = arg1;
            a[2] = arg2;
            b.CallVoid((Caffeine.Jni.JObject)c, a);
        }
        /// <summary>Sets the IP address of the machine to which this datagram is being sent.</summary>
        /// <param name="iaddr">the <code>InetAddress</code></param>
        /// <seealso cref="getAddress()"/>
        public void setAddress(InetAddress arg0) {
            Caffeine.Jni.JMethod b = setAddress_mid9;
            DatagramPacket c = this;
            object[] a = new object[1];
            a[0] = arg0;
            b.CallVoid((Caffeine.Jni.JObject)c, a);
        }
        /// <summary>Gets the SocketAddress (usually IP address + port number) of the remote host that this packet is being sent to or is coming from.</summary>
        /// <returns>the <code>SocketAddress</code></returns>
        /// <seealso cref="setSocketAddress(SocketAddress)"/>
        public SocketAddress getSocketAddress() {
            // SocketAddress is used through SocketAddressJNIImpl, so the result is always that
            // wrapper type whatever the Java runtime class.
            SocketAddressJNIImpl a = new SocketAddressJNIImpl(getSocketAddress_mid10.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return a;
        }
        /// <summary>Sets the SocketAddress (usually IP address + port number) of the remote host to which this datagram is being sent.</summary>
        /// <param name="address">the <code>SocketAddress</code></param>
        /// <seealso cref="getSocketAddress"/>
        public void setSocketAddress(SocketAddress arg0) {
            Caffeine.Jni.JMethod b = setSocketAddress_mid11;
            DatagramPacket c = this;
            object[] a = new object[1];
            a[0] = arg0;
            b.CallVoid((Caffeine.Jni.JObject)c, a);
        }
    }
}
