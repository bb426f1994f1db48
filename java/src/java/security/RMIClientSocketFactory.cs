namespace java.rmi.server {
  /// <summary>
  /// Java interface java.rmi.server.RMIClientSocketFactory; RMIClientSocketFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RMIClientSocketFactory {
    java.net.Socket createSocket(java.lang.String arg0, int arg1);
  }
}
