/*
 * Exposes Java's java.net.NetworkInterface to .NET through JNI, so .NET code can list network
 * interfaces and read each one's name, index, addresses, MTU and status flags. The static
 * constructor resolves the Java class and every method ID once, by name and JNI type descriptor.
 * Each wrapper method then makes one call through the matching ID and converts the result. Object
 * results are wrapped in .NET proxy types and primitive results are returned directly. Static Java
 * methods are called with null in place of a target object.
 */
using System;
using System.Collections.Generic;
using Caffeine.Jni;

namespace java.net {
    public sealed class NetworkInterface : java.lang.Object {
        /// <summary>
        /// Handle to the Java class, set in the static constructor and exposed through the JClass
        /// property.
        /// </summary>
        private static readonly JClass clazz;
        protected NetworkInterface(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)  {}
        public NetworkInterface(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        /// <summary>
        /// Method IDs, one per wrapped Java method; each is assigned once in the static constructor
        /// and used only by the wrapper with the matching name.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getName_mid0;
        private static readonly Caffeine.Jni.JMethod getParent_mid1;
        private static readonly Caffeine.Jni.JMethod getDisplayName_mid2;
        private static readonly Caffeine.Jni.JMethod getByName_mid3;
        private static readonly Caffeine.Jni.JMethod getIndex_mid4;
        private static readonly Caffeine.Jni.JMethod getByIndex_mid5;
        private static readonly Caffeine.Jni.JMethod getByInetAddress_mid6;
        private static readonly Caffeine.Jni.JMethod getHardwareAddress_mid7;
        private static readonly Caffeine.Jni.JMethod getInetAddresses_mid8;
        private static readonly Caffeine.Jni.JMethod getInterfaceAddresses_mid9;
        private static readonly Caffeine.Jni.JMethod getMTU_mid10;
        private static readonly Caffeine.Jni.JMethod getNetworkInterfaces_mid11;
        private static readonly Caffeine.Jni.JMethod getSubInterfaces_mid12;
        private static readonly Caffeine.Jni.JMethod isLoopback_mid13;
        private static readonly Caffeine.Jni.JMethod isPointToPoint_mid14;
        private static readonly Caffeine.Jni.JMethod isUp_mid15;
        private static readonly Caffeine.Jni.JMethod isVirtual_mid16;
        private static readonly Caffeine.Jni.JMethod supportsMulticast_mid17;
        private static readonly Caffeine.Jni.JMethod equals_mid18;
        private static readonly Caffeine.Jni.JMethod toString_mid19;
        private static readonly Caffeine.Jni.JMethod hashCode_mid20;
        static NetworkInterface() {
            clazz = Caffeine.Jni.JClass.ForName("java/net/NetworkInterface");
            // Descriptors encode JNI signatures: "()I" takes nothing and returns an int, "()Z" a
            // boolean, "()[B" a byte array, and "(I)Ljava/net/NetworkInterface;" takes an int and
            // returns a NetworkInterface.
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            getParent_mid1 = clazz.GetMethod("getParent", "()Ljava/net/NetworkInterface;");
            getDisplayName_mid2 = clazz.GetMethod("getDisplayName", "()Ljava/lang/String;");
            // getByName, getByIndex, getByInetAddress and getNetworkInterfaces are resolved with
            // GetStaticMethod because they are static in Java, and their wrappers pass null as the
            // target.
            getByName_mid3 = clazz.GetStaticMethod("getByName", "(Ljava/lang/String;)Ljava/net/NetworkInterface;");
            getIndex_mid4 = clazz.GetMethod("getIndex", "()I");
            getByIndex_mid5 = clazz.GetStaticMethod("getByIndex", "(I)Ljava/net/NetworkInterface;");
            getByInetAddress_mid6 = clazz.GetStaticMethod("getByInetAddress", "(Ljava/net/InetAddress;)Ljava/net/NetworkInterface;");
            getHardwareAddress_mid7 = clazz.GetMethod("getHardwareAddress", "()[B");
            getInetAddresses_mid8 = clazz.GetMethod("getInetAddresses", "()Ljava/util/Enumeration;");
            getInterfaceAddresses_mid9 = clazz.GetMethod("getInterfaceAddresses", "()Ljava/util/List;");
            getMTU_mid10 = clazz.GetMethod("getMTU", "()I");
            getNetworkInterfaces_mid11 = clazz.GetStaticMethod("getNetworkInterfaces", "()Ljava/util/Enumeration;");
            getSubInterfaces_mid12 = clazz.GetMethod("getSubInterfaces", "()Ljava/util/Enumeration;");
            isLoopback_mid13 = clazz.GetMethod("isLoopback", "()Z");
            isPointToPoint_mid14 = clazz.GetMethod("isPointToPoint", "()Z");
            isUp_mid15 = clazz.GetMethod("isUp", "()Z");
            isVirtual_mid16 = clazz.GetMethod("isVirtual", "()Z");
            supportsMulticast_mid17 = clazz.GetMethod("supportsMulticast", "()Z");
            equals_mid18 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid19 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid20 = clazz.GetMethod("hashCode", "()I");
        }
        public java.lang.String getName() {
            java.lang.String ret = new java.lang.String(getName_mid0.CallObject(this));
            return ret;
        }
        public NetworkInterface getParent() {
            // Wraps the returned parent reference in a new NetworkInterface proxy, so two calls
            // give two distinct .NET wrapper objects.
            NetworkInterface ret = new NetworkInterface(getParent_mid1.CallObject(this));
            return ret;
        }
        public java.lang.String getDisplayName() {
            java.lang.String ret = new java.lang.String(getDisplayName_mid2.CallObject(this));
            return ret;
        }
        public static NetworkInterface getByName(java.lang.String arg0) {
            // Passes null as the target because the Java method is static, with the name string as
            // its only argument.
            NetworkInterface ret = new NetworkInterface(getByName_mid3.CallObject(null, arg0));
            return ret;
        }
        public int getIndex() {
            int ret = getIndex_mid4.CallInt(this);
            return ret;
        }
        public static NetworkInterface getByIndex(int arg0) {
            // The index goes straight through as the Java int argument named by the "(I)"
            // descriptor.
            NetworkInterface ret = new NetworkInterface(getByIndex_mid5.CallObject(null, arg0));
            return ret;
        }
        public static NetworkInterface getByInetAddress(InetAddress arg0) {
            NetworkInterface ret = new NetworkInterface(getByInetAddress_mid6.CallObject(null, arg0));
            return ret;
        }
        public byte[] getHardwareAddress() {
            // Wraps the returned Java byte array in a JByteArray and casts its Elements to a .NET
            // byte array.
            byte[] ret = (byte[])new JByteArray(getHardwareAddress_mid7.CallObject(this)).Elements;
            return ret;
        }
        public java.util.Enumeration getInetAddresses() {
            java.util.Enumeration ret = new java.util.EnumerationJNIImpl(getInetAddresses_mid8.CallObject(this));
            return ret;
        }
        public java.util.List getInterfaceAddresses() {
            java.util.List ret = new java.util.ListJNIImpl(getInterfaceAddresses_mid9.CallObject(this));
            return ret;
        }
        public int getMTU() {
            int ret = getMTU_mid10.CallInt(this);
            return ret;
        }
        public static java.util.Enumeration getNetworkInterfaces() {
            // Passes only null, since the static Java method takes no arguments, and wraps the
            // returned Enumeration.
            java.util.Enumeration ret = new java.util.EnumerationJNIImpl(getNetworkInterfaces_mid11.CallObject(null));
            return ret;
        }
        public java.util.Enumeration getSubInterfaces() {
            java.util.Enumeration ret = new java.util.EnumerationJNIImpl(getSubInterfaces_mid12.CallObject(this));
            return ret;
        }
        public bool isLoopback() {
            // The "()Z" descriptor makes this a boolean call read through CallBoolean, and the
            // flag wrappers below follow the same pattern.
            bool ret = isLoopback_mid13.CallBoolean(this);
            return ret;
        }
        public bool isPointToPoint() {
            bool ret = isPointToPoint_mid14.CallBoolean(this);
            return ret;
        }
        public bool isUp() {
            bool ret = isUp_mid15.CallBoolean(this);
            return ret;
        }
        public bool isVirtual() {
            bool ret = isVirtual_mid16.CallBoolean(this);
            return ret;
        }
        public bool supportsMulticast() {
            bool ret = supportsMulticast_mid17.CallBoolean(this);
            return ret;
        }
        public override bool equals(java.lang.Object arg0) {
            // Forwards equality to the Java equals with the other wrapper as its argument, so the
            // result reflects Java's comparison of the two Java objects, not .NET reference
            // identity.
            bool ret = equals_mid18.CallBoolean(this, arg0);
            return ret;
        }
        public override java.lang.String toString() {
            java.lang.String ret = new java.lang.String(toString_mid19.CallObject(this));
            return ret;
        }
        public override int hashCode() {
            // Returns the Java hashCode, which keeps it consistent with the Java-side equals
            // above.
            int ret = hashCode_mid20.CallInt(this);
            return ret;
        }
    }
}
