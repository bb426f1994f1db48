using System;
using System.Security;
using Caffeine.Jni;

namespace java.rmi.server {
  /// <summary>
  /// Java interface java.rmi.server.LoaderHandler; LoaderHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LoaderHandler {
    global::java.lang.Class loadClass(global::java.lang.String arg0);
    global::java.lang.Class loadClass(global::java.net.URL arg0, global::java.lang.String arg1);
    global::java.lang.Object getSecurityContext(global::java.lang.ClassLoader arg0);
  }
}
