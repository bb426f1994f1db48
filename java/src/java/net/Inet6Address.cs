using System;
using java.io;
using java.net;
using java.lang;
using Caffeine.Jni;

namespace java.net {
	public sealed class Inet6Address:InetAddress {
		private static readonly JClass clazz;
		/// <summary>
		/// These two handles share the Java name getByAddress and differ only in descriptor. The
		/// third parameter is a NetworkInterface in one and an int scope id in the other.
		/// </summary>
		private static readonly JMethod getByAddress_mid0;
		private static readonly JMethod getByAddress_mid1;
		private static readonly JMethod getScopeId_mid2;
		private static readonly JMethod getScopedInterface_mid3;
		private static readonly JMethod isIPv4CompatibleAddress_mid4;
		private static readonly JMethod equals_mid5;
		private static readonly JMethod hashCode_mid6;
		private static readonly JMethod getAddress_mid7;
		private static readonly JMethod getHostAddress_mid8;
		private static readonly JMethod isAnyLocalAddress_mid9;
		private static readonly JMethod isLinkLocalAddress_mid10;
		private static readonly JMethod isLoopbackAddress_mid11;
		private static readonly JMethod isMCGlobal_mid12;
		private static readonly JMethod isMCLinkLocal_mid13;
		private static readonly JMethod isMCNodeLocal_mid14;
		private static readonly JMethod isMCOrgLocal_mid15;
		private static readonly JMethod isMCSiteLocal_mid16;
		private static readonly JMethod isMulticastAddress_mid17;
		private static readonly JMethod isSiteLocalAddress_mid18;
		/// <summary>
		/// Runs once before the type is first used and resolves all nineteen handles up front.
		/// </summary>
		static Inet6Address() {
			clazz=JClass.ForName("java/net/Inet6Address");
			getByAddress_mid0=clazz.GetStaticMethod("getByAddress","(Ljava/lang/String;[BLjava/net/NetworkInterface;)Ljava/net/Inet6Address;");
			getByAddress_mid1=clazz.GetStaticMethod("getByAddress","(Ljava/lang/String;[BI)Ljava/net/Inet6Address;");
			getScopeId_mid2=clazz.GetMethod("getScopeId","()I");
			getScopedInterface_mid3=clazz.GetMethod("getScopedInterface","()Ljava/net/NetworkInterface;");
			isIPv4CompatibleAddress_mid4=clazz.GetMethod("isIPv4CompatibleAddress","()Z");
			equals_mid5=clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
			hashCode_mid6=clazz.GetMethod("hashCode","()I");
			getAddress_mid7=clazz.GetMethod("getAddress","()[B");
			getHostAddress_mid8=clazz.GetMethod("getHostAddress","()Ljava/lang/String;");
			isAnyLocalAddress_mid9=clazz.GetMethod("isAnyLocalAddress","()Z");
			isLinkLocalAddress_mid10=clazz.GetMethod("isLinkLocalAddress","()Z");
			isLoopbackAddress_mid11=clazz.GetMethod("isLoopbackAddress","()Z");
			isMCGlobal_mid12=clazz.GetMethod("isMCGlobal","()Z");
			isMCLinkLocal_mid13=clazz.GetMethod("isMCLinkLocal","()Z");
			isMCNodeLocal_mid14=clazz.GetMethod("isMCNodeLocal","()Z");
			isMCOrgLocal_mid15=clazz.GetMethod("isMCOrgLocal","()Z");
			isMCSiteLocal_mid16=clazz.GetMethod("isMCSiteLocal","()Z");
			isMulticastAddress_mid17=clazz.GetMethod("isMulticastAddress","()Z");
			isSiteLocalAddress_mid18=clazz.GetMethod("isSiteLocalAddress","()Z");
		}
		protected Inet6Address(JConstructor ctr,params object[] args):base(ctr,args) {
		}
		public Inet6Address(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// This is a static call, so null is passed as the receiver. arg0 is the host name, arg1
		/// the raw address bytes (Java expects 16), and arg2 the interface that sets the scope.
		/// </summary>
		public static Inet6Address getByAddress(java.lang.String arg0,byte[] arg1,NetworkInterface arg2) {
			return new Inet6Address(getByAddress_mid0.CallObject(null,arg0,arg1,arg2));
		}
		/// <summary>
		/// Same factory as above, except that arg2 is a numeric scope id sent as a JNI int.
		/// </summary>
		public static Inet6Address getByAddress(java.lang.String arg0,byte[] arg1,int arg2) {
			return new Inet6Address(getByAddress_mid1.CallObject(null,arg0,arg1,arg2));
		}
		/// <summary>
		/// Returns the scope id, which Java reports as 0 when none is set.
		/// </summary>
		public int getScopeId() {
			return getScopeId_mid2.CallInt(this);
		}
		public NetworkInterface getScopedInterface() {
			return new NetworkInterface(getScopedInterface_mid3.CallObject(this));
		}
		/// <summary>
		/// True for an address of the form ::w.x.y.z, whose first twelve bytes are zero and whose
		/// last four hold an IPv4 address.
		/// </summary>
		public bool isIPv4CompatibleAddress() {
			return isIPv4CompatibleAddress_mid4.CallBoolean(this);
		}
		public override bool equals(java.lang.Object arg0) {
			return equals_mid5.CallBoolean(this,arg0);
		}
		public override int hashCode() {
			return hashCode_mid6.CallInt(this);
		}
		/// <summary>
		/// The returned byte-array handle is wrapped in JByteArray and its Elements cast to byte[].
		/// For an IPv6 address Java gives 16 bytes in network order.
		/// </summary>
		public override byte[] getAddress() {
			JByteArray jbarr=new JByteArray(getAddress_mid7.CallObject(this));
			return(byte[])jbarr.Elements;
		}
		/// <summary>
		/// Returns Java's text form of the address as a new String wrapper.
		/// </summary>
		public override java.lang.String getHostAddress() {
			return new java.lang.String(getHostAddress_mid8.CallObject(this));
		}
		/// <summary>
		/// This check and the ones after it return Java's boolean result unchanged, with no extra
		/// logic on the C# side.
		/// </summary>
		public override bool isAnyLocalAddress() {
			return isAnyLocalAddress_mid9.CallBoolean(this);
		}
		public override bool isLinkLocalAddress() {
			return isLinkLocalAddress_mid10.CallBoolean(this);
		}
		public override bool isLoopbackAddress() {
			return isLoopbackAddress_mid11.CallBoolean(this);
		}
		public override bool isMCGlobal() {
			return isMCGlobal_mid12.CallBoolean(this);
		}
		public override bool isMCLinkLocal() {
			return isMCLinkLocal_mid13.CallBoolean(this);
		}
		public override bool isMCNodeLocal() {
			return isMCNodeLocal_mid14.CallBoolean(this);
		}
		public override bool isMCOrgLocal() {
			return isMCOrgLocal_mid15.CallBoolean(this);
		}
		public override bool isMCSiteLocal() {
			return isMCSiteLocal_mid16.CallBoolean(this);
		}
		public override bool isMulticastAddress() {
			return isMulticastAddress_mid17.CallBoolean(this);
		}
		public override bool isSiteLocalAddress() {
			return isSiteLocalAddress_mid18.CallBoolean(this);
		}
	}
}
