/*
 * Lets C# call a Java object through the InetAddressImpl contract. The static constructor resolves
 * six instance methods on java/net/InetAddressImpl, and each member calls its handle on the
 * wrapped reference. Object results are wrapped as InetAddress or java.lang.String, and the
 * address array comes back through JObjectArray. The only constructor wraps an existing Java
 * reference.
 */
using global::System;
using Caffeine.Jni;

namespace java.net {
	public sealed class InetAddressImplJNIImpl : java.lang.Object, InetAddressImpl
	{
		private static readonly JClass clazz;
		private static readonly JMethod anyLocalAddress_mid0;
		private static readonly JMethod getHostByAddr_mid1;
		private static readonly JMethod getLocalHostName_mid2;
		private static readonly JMethod isReachable_mid3;
		private static readonly JMethod lookupAllHostAddr_mid4;
		private static readonly JMethod loopbackAddress_mid5;
		
		static InetAddressImplJNIImpl()
		{
			clazz = JClass.ForName("java/net/InetAddressImpl");
			anyLocalAddress_mid0 = clazz.GetMethod("anyLocalAddress", "()Ljava/net/InetAddress;");
			getHostByAddr_mid1 = clazz.GetMethod("getHostByAddr", "([B)Ljava/lang/String;");
			getLocalHostName_mid2 = clazz.GetMethod("getLocalHostName", "()Ljava/lang/String;");
			// The descriptor order is address, int, NetworkInterface, int, and isReachable below
			// passes arg0 to arg3 in that same order.
			isReachable_mid3 = clazz.GetMethod("isReachable", "(Ljava/net/InetAddress;ILjava/net/NetworkInterface;I)Z");
			lookupAllHostAddr_mid4 = clazz.GetMethod("lookupAllHostAddr", "(Ljava/lang/String;)[Ljava/net/InetAddress;");
			loopbackAddress_mid5 = clazz.GetMethod("loopbackAddress", "()Ljava/net/InetAddress;");
		}

		public InetAddressImplJNIImpl(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		
		public InetAddress anyLocalAddress()
		{
			// Wrapped as the base InetAddress whatever concrete address class Java returns.
			var ret = new InetAddress(anyLocalAddress_mid0.CallObject(this));
			return ret;
		}

		/// <summary>
		/// arg0 holds the raw address bytes whose host name Java resolves.
		/// </summary>
		public java.lang.String getHostByAddr(byte[] arg0)
		{
			var ret = new java.lang.String(getHostByAddr_mid1.CallObject(this, arg0));
			return ret;
		}

		public java.lang.String getLocalHostName()
		{
			var ret = new java.lang.String(getLocalHostName_mid2.CallObject(this));
			return ret;
		}

		public bool isReachable(InetAddress arg0, int arg1, NetworkInterface arg2, int arg3)
		{
			var ret = isReachable_mid3.CallBoolean(this, arg0, arg1, arg2, arg3);
			return ret;
		}

		public InetAddress[] lookupAllHostAddr(java.lang.String arg0)
		{
			// Elements of the wrapped Java array are cast directly to a C# InetAddress[].
			var arr = new JObjectArray(lookupAllHostAddr_mid4.CallObject(this, arg0));
			return (InetAddress[])arr.Elements;
		}

		public InetAddress loopbackAddress()
		{
			var ret = new InetAddress(loopbackAddress_mid5.CallObject(this));
			return ret;
		}
	}
}
