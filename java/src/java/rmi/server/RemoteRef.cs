/*
 * Describes a reference to a remote object. It covers invoking methods through the reference,
 * building low-level calls, and comparing, hashing and serializing the reference itself.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.lang.reflect;
using java.rmi;

namespace java.rmi.server {
  /// <summary>
  /// Java interface java.rmi.server.RemoteRef; RemoteRefJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RemoteRef : global::java.io.Externalizable {
    void invoke(RemoteCall arg0);
    /// <summary>
    /// arg3 is the method hash that identifies arg1 to the server.
    /// </summary>
    Object invoke(Remote arg0, Method arg1, Object[] arg2, long arg3);
    void done(RemoteCall arg0);
    java.lang.String getRefClass(ObjectOutput arg0);
    RemoteCall newCall(RemoteObject arg0, Operation[] arg1, int arg2, long arg3);
    bool remoteEquals(RemoteRef arg0);
    int remoteHashCode();
    java.lang.String remoteToString();
    void readExternal(ObjectInput arg0);
    void writeExternal(ObjectOutput arg0);
  }
}
