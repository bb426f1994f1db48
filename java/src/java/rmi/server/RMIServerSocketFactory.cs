namespace java.rmi.server {
  using global::System;
  using global::System.Collections.Generic;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.rmi.server.RMIServerSocketFactory; RMIServerSocketFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RMIServerSocketFactory {
    java.net.ServerSocket createServerSocket(int arg0 );
  }
}
