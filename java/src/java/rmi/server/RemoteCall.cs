using Caffeine.Jni;
using System;

namespace java.rmi.server {
  /// <summary>
  /// Java interface java.rmi.server.RemoteCall; RemoteCallJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RemoteCall {
    java.io.ObjectInput getInputStream();
    java.io.ObjectOutput getOutputStream();
    void done();
    void executeCall();
    java.io.ObjectOutput getResultStream(bool arg0);
    void releaseInputStream();
    void releaseOutputStream();
  }
}
