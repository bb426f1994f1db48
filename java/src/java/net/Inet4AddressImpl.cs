using System;
using java.io;
using java.net;
using java.lang;
using Caffeine.Jni;

namespace java.net {
	internal class Inet4AddressImpl:java.lang.Object {
		private static readonly JClass clazz;
		private static readonly JMethod anyLocalAddress_mid0;
		private static readonly JMethod getHostByAddr_mid1;
		private static readonly JMethod getLocalHostName_mid2;
		private static readonly JMethod isReachable_mid3;
		private static readonly JMethod lookupAllHostAddr_mid4;
		private static readonly JMethod loopbackAddress_mid5;
		static Inet4AddressImpl() {
			clazz=JClass.ForName("java/net/Inet4AddressImpl");
			anyLocalAddress_mid0=clazz.GetMethod("anyLocalAddress","()Ljava/net/InetAddress;");
			getHostByAddr_mid1=clazz.GetMethod("getHostByAddr","([B)Ljava/lang/String;");
			getLocalHostName_mid2=clazz.GetMethod("getLocalHostName","()Ljava/lang/String;");
			isReachable_mid3=clazz.GetMethod("isReachable","(Ljava/net/InetAddress;ILjava/net/NetworkInterface;I)Z");
			lookupAllHostAddr_mid4=clazz.GetMethod("lookupAllHostAddr","(Ljava/lang/String;)[Ljava/net/InetAddress;");
			loopbackAddress_mid5=clazz.GetMethod("loopbackAddress","()Ljava/net/InetAddress;");
		}
		protected Inet4AddressImpl(JConstructor ctr,params object[] args):base(ctr,args) {
		}
		public Inet4AddressImpl(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
		public virtual InetAddress anyLocalAddress() {
			return new InetAddress(anyLocalAddress_mid0.CallObject(this));
		}
		/// <summary>
		/// arg0 holds the raw address bytes and is sent as a Java byte array, as the [B descriptor
		/// requires. An IPv4 address is four bytes, for example 127, 0, 0, 1.
		/// </summary>
		public virtual java.lang.String getHostByAddr(byte[] arg0) {
			return new java.lang.String(getHostByAddr_mid1.CallObject(this,arg0));
		}
		public virtual java.lang.String getLocalHostName() {
			return new java.lang.String(getLocalHostName_mid2.CallObject(this));
		}
		/// <summary>
		/// The arguments go to Java in descriptor order: the address, an int, the NetworkInterface,
		/// then a second int.
		/// </summary>
		public virtual bool isReachable(InetAddress arg0,int arg1,NetworkInterface arg2,int arg3) {
			return isReachable_mid3.CallBoolean(this,arg0,arg1,arg2,arg3);
		}
		public virtual InetAddress[] lookupAllHostAddr(java.lang.String arg0) {
			// The Java InetAddress[] handle is wrapped in JObjectArray, and its Elements are cast
			// to InetAddress[].
			JObjectArray jbarr=new JObjectArray(lookupAllHostAddr_mid4.CallObject(this,arg0));
			return(InetAddress[])jbarr.Elements;
		}
		public virtual InetAddress loopbackAddress() {
			return new InetAddress(loopbackAddress_mid5.CallObject(this));
		}
	}
}
