/*
 * Wraps a Java-side Inet6AddressImpl object so C# code can call its address and host-name methods
 * through JNI. The static constructor resolves the Java class once and looks up a handle for each
 * wrapped method by name and JNI descriptor. Each instance method then passes its own wrapped
 * object and an argument array to the matching handle, and wraps the returned reference in a C#
 * proxy type. The handles sit in static readonly fields, so every instance shares them and they
 * are fixed once the type is initialized.
 */
namespace java.net
{

internal class Inet6AddressImpl : java.lang.Object
{
    private static readonly Caffeine.Jni.JClass clazz;

    static Inet6AddressImpl()
    {
        // The class must be resolved first, because every method lookup below is made on it.
        clazz = Caffeine.Jni.JClass.ForName("java/net/Inet6AddressImpl");
        anyLocalAddress_mid0 = clazz.GetMethod("anyLocalAddress", "()Ljava/net/InetAddress;");
        getHostByAddr_mid1 = clazz.GetMethod("getHostByAddr", "([B)Ljava/lang/String;");
        getLocalHostName_mid2 = clazz.GetMethod("getLocalHostName", "()Ljava/lang/String;");
        // Read left to right, this descriptor takes an InetAddress, an int, a NetworkInterface and
        // another int, and returns a Java boolean (Z).
        isReachable_mid3 = clazz.GetMethod("isReachable", "(Ljava/net/InetAddress;ILjava/net/NetworkInterface;I)Z");
        lookupAllHostAddr_mid4 = clazz.GetMethod("lookupAllHostAddr", "(Ljava/lang/String;)[Ljava/net/InetAddress;");
        loopbackAddress_mid5 = clazz.GetMethod("loopbackAddress", "()Ljava/net/InetAddress;");
    }

    /// <summary>
    /// Lets a subclass create a new Java object through a chosen constructor handle and argument
    /// list.
    /// </summary>
    protected Inet6AddressImpl(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    /// <summary>
    /// Wraps an existing Java reference instead of creating a new object.
    /// </summary>
    public Inet6AddressImpl(Caffeine.Jni.JObject other) : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JMethod anyLocalAddress_mid0;

        public virtual java.net.InetAddress anyLocalAddress()
        {
            java.net.InetAddress r;
            // The empty argument array matches the "()" descriptor, and the returned reference is
            // wrapped in a new InetAddress proxy.
            r = new java.net.InetAddress(anyLocalAddress_mid0.CallObject(this, new object[]{}));
            return r;
        }
        private static readonly Caffeine.Jni.JMethod getHostByAddr_mid1;

        public virtual java.lang.String getHostByAddr(byte[] arg0)
        {
            Caffeine.Jni.JMethod m = getHostByAddr_mid1;
            Inet6AddressImpl t = this;
            java.lang.String r;
            // The byte array is the single element, matching the "[B" parameter in the descriptor.
            object[] a = new object[]{arg0};
            r = new java.lang.String(m.CallObject(t, a));
            return r;
        }
        private static readonly Caffeine.Jni.JMethod getLocalHostName_mid2;

        public virtual java.lang.String getLocalHostName()
        {
            java.lang.String r;
            r = new java.lang.String(getLocalHostName_mid2.CallObject(this, new object[]{}));
            return r;
        }
        private static readonly Caffeine.Jni.JMethod isReachable_mid3;

        public virtual bool isReachable(java.net.InetAddress arg0, int arg1, java.net.NetworkInterface arg2, int arg3)
        {
            Caffeine.Jni.JMethod m = isReachable_mid3;
            Inet6AddressImpl t = this;
            bool r;
            object[] a = new object[]{arg0, arg1, arg2, arg3};
            // The four arguments stay in descriptor order, and CallBoolean is used because the
            // descriptor ends in Z.
            r = m.CallBoolean(t, a);
            return r;
        }
        private static readonly Caffeine.Jni.JMethod lookupAllHostAddr_mid4;

        public virtual java.net.InetAddress[] lookupAllHostAddr(java.lang.String arg0)
        {
            Caffeine.Jni.JMethod m = lookupAllHostAddr_mid4;
            Inet6AddressImpl t = this;
            object[] a = new object[]{arg0};
            Caffeine.Jni.JObject arrObj;
            arrObj = m.CallObject(t, a);
            // The returned reference is viewed as a Java object array, and its Elements are cast
            // through object to InetAddress[].
            Caffeine.Jni.JObjectArray objArr = new Caffeine.Jni.JObjectArray(arrObj);
            return (java.net.InetAddress[])(object)((Caffeine.Jni.JArray)objArr).Elements;
        }
        private static readonly Caffeine.Jni.JMethod loopbackAddress_mid5;

        public virtual java.net.InetAddress loopbackAddress()
        {
            java.net.InetAddress r;
            r = new java.net.InetAddress(loopbackAddress_mid5.CallObject(this, new object[]{}));
            return r;
        }
}

}
