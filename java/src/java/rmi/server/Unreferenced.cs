using System;
using java.rmi.server;

namespace java.rmi.server {
  /// <summary>
  /// Java interface java.rmi.server.Unreferenced; UnreferencedJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Unreferenced {
    void unreferenced();
  }
}
