/*
 * Gives C# access to a Java java.net.Inet4Address object. The static constructor resolves the
 * class and fourteen instance method handles once. Each override forwards its call to the matching
 * Java method on the wrapped object and returns the result. Because these members override
 * InetAddress virtuals, a call made through an InetAddress-typed reference still uses the handles
 * resolved here when the C# object is an Inet4Address. The only public constructor wraps an
 * existing Java reference.
 */
using global::System;
using Caffeine.Jni;

namespace java.net {
	public sealed class Inet4Address : InetAddress
	{
		private static readonly JClass clazz;
		private static readonly JMethod equals_mid0;
		private static readonly JMethod hashCode_mid1;
		private static readonly JMethod getAddress_mid2;
		private static readonly JMethod getHostAddress_mid3;
		private static readonly JMethod isAnyLocalAddress_mid4;
		private static readonly JMethod isLinkLocalAddress_mid5;
		private static readonly JMethod isLoopbackAddress_mid6;
		private static readonly JMethod isMCGlobal_mid7;
		private static readonly JMethod isMCLinkLocal_mid8;
		private static readonly JMethod isMCNodeLocal_mid9;
		private static readonly JMethod isMCOrgLocal_mid10;
		private static readonly JMethod isMCSiteLocal_mid11;
		private static readonly JMethod isMulticastAddress_mid12;
		private static readonly JMethod isSiteLocalAddress_mid13;
		
		static Inet4Address()
		{
			// Every handle is resolved against java/net/Inet4Address rather than the base class,
			// so these are separate from the handles InetAddress holds.
			clazz = JClass.ForName("java/net/Inet4Address");
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
			getAddress_mid2 = clazz.GetMethod("getAddress", "()[B");
			getHostAddress_mid3 = clazz.GetMethod("getHostAddress", "()Ljava/lang/String;");
			isAnyLocalAddress_mid4 = clazz.GetMethod("isAnyLocalAddress", "()Z");
			isLinkLocalAddress_mid5 = clazz.GetMethod("isLinkLocalAddress", "()Z");
			isLoopbackAddress_mid6 = clazz.GetMethod("isLoopbackAddress", "()Z");
			isMCGlobal_mid7 = clazz.GetMethod("isMCGlobal", "()Z");
			isMCLinkLocal_mid8 = clazz.GetMethod("isMCLinkLocal", "()Z");
			isMCNodeLocal_mid9 = clazz.GetMethod("isMCNodeLocal", "()Z");
			isMCOrgLocal_mid10 = clazz.GetMethod("isMCOrgLocal", "()Z");
			isMCSiteLocal_mid11 = clazz.GetMethod("isMCSiteLocal", "()Z");
			isMulticastAddress_mid12 = clazz.GetMethod("isMulticastAddress", "()Z");
			isSiteLocalAddress_mid13 = clazz.GetMethod("isSiteLocalAddress", "()Z");
		}

		protected Inet4Address(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// The InetAddress factories wrap their results as InetAddress, never as Inet4Address.
		/// Passing such a reference here is the shown way to get this wrapper.
		/// </summary>
		public Inet4Address(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		
		/// <summary>
		/// Equality is decided by the Java method. Two different C# wrappers compare true whenever
		/// Java reports their addresses equal.
		/// </summary>
		public override bool equals(java.lang.Object arg0)
		{
			var ret = equals_mid0.CallBoolean(this, arg0);
			return ret;
		}

		public override int hashCode()
		{
			var ret = hashCode_mid1.CallInt(this);
			return ret;
		}

		public override byte[] getAddress()
		{
			// JByteArray wraps the returned Java byte[], and its Elements are cast to a C# byte[].
			// For an IPv4 address, Java returns four bytes in network order.
			var arr = new JByteArray(getAddress_mid2.CallObject(this));
			return (byte[])arr.Elements;
		}

		public override java.lang.String getHostAddress()
		{
			// The Java result is wrapped in java.lang.String, not turned into a System.String.
			var ret = new java.lang.String(getHostAddress_mid3.CallObject(this));
			return ret;
		}

		public override bool isAnyLocalAddress()
		{
			var ret = isAnyLocalAddress_mid4.CallBoolean(this);
			return ret;
		}

		public override bool isLinkLocalAddress()
		{
			var ret = isLinkLocalAddress_mid5.CallBoolean(this);
			return ret;
		}

		public override bool isLoopbackAddress()
		{
			var ret = isLoopbackAddress_mid6.CallBoolean(this);
			return ret;
		}

		public override bool isMCGlobal()
		{
			var ret = isMCGlobal_mid7.CallBoolean(this);
			return ret;
		}

		public override bool isMCLinkLocal()
		{
			var ret = isMCLinkLocal_mid8.CallBoolean(this);
			return ret;
		}

		public override bool isMCNodeLocal()
		{
			var ret = isMCNodeLocal_mid9.CallBoolean(this);
			return ret;
		}

		public override bool isMCOrgLocal()
		{
			var ret = isMCOrgLocal_mid10.CallBoolean(this);
			return ret;
		}

		public override bool isMCSiteLocal()
		{
			var ret = isMCSiteLocal_mid11.CallBoolean(this);
			return ret;
		}

		public override bool isMulticastAddress()
		{
			var ret = isMulticastAddress_mid12.CallBoolean(this);
			return ret;
		}

		public override bool isSiteLocalAddress()
		{
			var ret = isSiteLocalAddress_mid13.CallBoolean(this);
			return ret;
		}
	}
}
