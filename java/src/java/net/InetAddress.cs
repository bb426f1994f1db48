/*
 * Exposes Java's java.net.InetAddress to C#. The static constructor resolves the class, six static
 * factory handles and the instance method handles once; every member then forwards to Java through
 * one of them. Instance methods pass this as the receiver, while the static factories pass null
 * and wrap the returned reference in a new InetAddress. Object results come back as C# wrappers,
 * and arrays come back through JByteArray or JObjectArray. The instance members are virtual, so
 * Inet4Address can route the same calls through its own handles.
 */
using global::System;
using Caffeine.Jni;

namespace java.net {
	public class InetAddress : java.lang.Object, global::java.io.Serializable
	{
		private static readonly JClass clazz;
		private static readonly JMethod getAddress_mid0;
		private static readonly JMethod getHostAddress_mid1;
		private static readonly JMethod getHostName_mid2;
		private static readonly JMethod getByName_mid3;
		private static readonly JMethod getLoopbackAddress_mid4;
		private static readonly JMethod isAnyLocalAddress_mid5;
		private static readonly JMethod getAllByName_mid6;
		private static readonly JMethod getByAddress_mid7;
		private static readonly JMethod getByAddress_mid8;
		private static readonly JMethod getCanonicalHostName_mid9;
		private static readonly JMethod getLocalHost_mid10;
		private static readonly JMethod isLinkLocalAddress_mid11;
		private static readonly JMethod isLoopbackAddress_mid12;
		private static readonly JMethod isMCGlobal_mid13;
		private static readonly JMethod isMCLinkLocal_mid14;
		private static readonly JMethod isMCNodeLocal_mid15;
		private static readonly JMethod isMCOrgLocal_mid16;
		private static readonly JMethod isMCSiteLocal_mid17;
		private static readonly JMethod isMulticastAddress_mid18;
		/// <summary>
		/// The two isReachable overloads need separate handles because JNI tells methods apart by
		/// name plus descriptor.
		/// </summary>
		private static readonly JMethod isReachable_mid19;
		private static readonly JMethod isReachable_mid20;
		private static readonly JMethod isSiteLocalAddress_mid21;
		private static readonly JMethod equals_mid22;
		private static readonly JMethod toString_mid23;
		private static readonly JMethod hashCode_mid24;
		
		static InetAddress()
		{
			clazz = JClass.ForName("java/net/InetAddress");
			getAddress_mid0 = clazz.GetMethod("getAddress", "()[B");
			getHostAddress_mid1 = clazz.GetMethod("getHostAddress", "()Ljava/lang/String;");
			getHostName_mid2 = clazz.GetMethod("getHostName", "()Ljava/lang/String;");
			// Factory methods are looked up with GetStaticMethod and are called below with a null
			// receiver.
			getByName_mid3 = clazz.GetStaticMethod("getByName", "(Ljava/lang/String;)Ljava/net/InetAddress;");
			getLoopbackAddress_mid4 = clazz.GetStaticMethod("getLoopbackAddress", "()Ljava/net/InetAddress;");
			isAnyLocalAddress_mid5 = clazz.GetMethod("isAnyLocalAddress", "()Z");
			getAllByName_mid6 = clazz.GetStaticMethod("getAllByName", "(Ljava/lang/String;)[Ljava/net/InetAddress;");
			getByAddress_mid7 = clazz.GetStaticMethod("getByAddress", "([B)Ljava/net/InetAddress;");
			getByAddress_mid8 = clazz.GetStaticMethod("getByAddress", "(Ljava/lang/String;[B)Ljava/net/InetAddress;");
			getCanonicalHostName_mid9 = clazz.GetMethod("getCanonicalHostName", "()Ljava/lang/String;");
			getLocalHost_mid10 = clazz.GetStaticMethod("getLocalHost", "()Ljava/net/InetAddress;");
			isLinkLocalAddress_mid11 = clazz.GetMethod("isLinkLocalAddress", "()Z");
			isLoopbackAddress_mid12 = clazz.GetMethod("isLoopbackAddress", "()Z");
			isMCGlobal_mid13 = clazz.GetMethod("isMCGlobal", "()Z");
			isMCLinkLocal_mid14 = clazz.GetMethod("isMCLinkLocal", "()Z");
			isMCNodeLocal_mid15 = clazz.GetMethod("isMCNodeLocal", "()Z");
			isMCOrgLocal_mid16 = clazz.GetMethod("isMCOrgLocal", "()Z");
			isMCSiteLocal_mid17 = clazz.GetMethod("isMCSiteLocal", "()Z");
			isMulticastAddress_mid18 = clazz.GetMethod("isMulticastAddress", "()Z");
			isReachable_mid19 = clazz.GetMethod("isReachable", "(Ljava/net/NetworkInterface;II)Z");
			isReachable_mid20 = clazz.GetMethod("isReachable", "(I)Z");
			isSiteLocalAddress_mid21 = clazz.GetMethod("isSiteLocalAddress", "()Z");
			equals_mid22 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid23 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid24 = clazz.GetMethod("hashCode", "()I");
		}

		protected InetAddress(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public InetAddress(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// Java returns 4 bytes for an IPv4 address and 16 for IPv6. The C# array has whatever
		/// length the Java array holds.
		/// </summary>
		public virtual byte[] getAddress()
		{
			var arr = new JByteArray(getAddress_mid0.CallObject(this));
			return (byte[])arr.Elements;
		}

		public virtual java.lang.String getHostAddress()
		{
			var ret = new java.lang.String(getHostAddress_mid1.CallObject(this));
			return ret;
		}

		public virtual java.lang.String getHostName()
		{
			var ret = new java.lang.String(getHostName_mid2.CallObject(this));
			return ret;
		}

		/// <summary>
		/// The result is wrapped as InetAddress even when Java returns an Inet4Address, so later
		/// calls on it use this class's handles. The name lookup itself runs inside the Java call.
		/// </summary>
		public static InetAddress getByName(java.lang.String arg0)
		{
			var ret = new InetAddress(getByName_mid3.CallObject(null, arg0));
			return ret;
		}

		public static InetAddress getLoopbackAddress()
		{
			var ret = new InetAddress(getLoopbackAddress_mid4.CallObject(null));
			return ret;
		}

		public virtual bool isAnyLocalAddress()
		{
			var ret = isAnyLocalAddress_mid5.CallBoolean(this);
			return ret;
		}

		/// <summary>
		/// JObjectArray wraps the returned Java InetAddress[], and its Elements are cast straight
		/// to a C# InetAddress[].
		/// </summary>
		public static InetAddress[] getAllByName(java.lang.String arg0)
		{
			var arr = new JObjectArray(getAllByName_mid6.CallObject(null, arg0));
			return (InetAddress[])arr.Elements;
		}

		/// <summary>
		/// Takes raw address bytes, for example {127, 0, 0, 1} for the IPv4 loopback. Java picks
		/// IPv4 or IPv6 from the length, 4 or 16, and rejects other lengths.
		/// </summary>
		public static InetAddress getByAddress(byte[] arg0)
		{
			var ret = new InetAddress(getByAddress_mid7.CallObject(null, arg0));
			return ret;
		}

		/// <summary>
		/// arg0 is the host name stored with the address and arg1 is the raw bytes, in the order of
		/// the descriptor "(Ljava/lang/String;[B)".
		/// </summary>
		public static InetAddress getByAddress(java.lang.String arg0, byte[] arg1)
		{
			var ret = new InetAddress(getByAddress_mid8.CallObject(null, arg0, arg1));
			return ret;
		}

		public virtual java.lang.String getCanonicalHostName()
		{
			var ret = new java.lang.String(getCanonicalHostName_mid9.CallObject(this));
			return ret;
		}

		public static InetAddress getLocalHost()
		{
			var ret = new InetAddress(getLocalHost_mid10.CallObject(null));
			return ret;
		}

		public virtual bool isLinkLocalAddress()
		{
			var ret = isLinkLocalAddress_mid11.CallBoolean(this);
			return ret;
		}

		public virtual bool isLoopbackAddress()
		{
			var ret = isLoopbackAddress_mid12.CallBoolean(this);
			return ret;
		}

		public virtual bool isMCGlobal()
		{
			var ret = isMCGlobal_mid13.CallBoolean(this);
			return ret;
		}

		public virtual bool isMCLinkLocal()
		{
			var ret = isMCLinkLocal_mid14.CallBoolean(this);
			return ret;
		}

		public virtual bool isMCNodeLocal()
		{
			var ret = isMCNodeLocal_mid15.CallBoolean(this);
			return ret;
		}

		public virtual bool isMCOrgLocal()
		{
			var ret = isMCOrgLocal_mid16.CallBoolean(this);
			return ret;
		}

		public virtual bool isMCSiteLocal()
		{
			var ret = isMCSiteLocal_mid17.CallBoolean(this);
			return ret;
		}

		public virtual bool isMulticastAddress()
		{
			var ret = isMulticastAddress_mid18.CallBoolean(this);
			return ret;
		}

		/// <summary>
		/// Arguments reach Java in the descriptor order: network interface, then time-to-live, then
		/// timeout in milliseconds. Java's isReachable accepts null for the interface.
		/// </summary>
		public virtual bool isReachable(NetworkInterface arg0, int arg1, int arg2)
		{
			var ret = isReachable_mid19.CallBoolean(this, arg0, arg1, arg2);
			return ret;
		}

		/// <summary>
		/// arg0 is the timeout in milliseconds that Java's isReachable(int) waits before reporting
		/// false.
		/// </summary>
		public virtual bool isReachable(int arg0)
		{
			var ret = isReachable_mid20.CallBoolean(this, arg0);
			return ret;
		}

		public virtual bool isSiteLocalAddress()
		{
			var ret = isSiteLocalAddress_mid21.CallBoolean(this);
			return ret;
		}

		/// <summary>
		/// Equality, string form and hash code all come from the Java object, so hashing and
		/// comparison agree with Java's InetAddress.
		/// </summary>
		public override bool equals(java.lang.Object arg0)
		{
			var ret = equals_mid22.CallBoolean(this, arg0);
			return ret;
		}

		public override java.lang.String toString()
		{
			var ret = new java.lang.String(toString_mid23.CallObject(this));
			return ret;
		}

		public override int hashCode()
		{
			var ret = hashCode_mid24.CallInt(this);
			return ret;
		}
	}
}
