using global::System;
using Caffeine.Jni;

namespace java.net {
  /// <summary>
  /// Java interface java.net.InetAddressImpl; InetAddressImplJNIImpl wraps objects that implement it.
  /// </summary>
  public interface InetAddressImpl {
    InetAddress anyLocalAddress();
    java.lang.String getHostByAddr(byte[] arg0);
    java.lang.String getLocalHostName();
    bool isReachable(InetAddress arg0, int arg1, NetworkInterface arg2, int arg3);
    InetAddress[] lookupAllHostAddr(java.lang.String arg0);
    InetAddress loopbackAddress();
  }
}
