/*
 * Extends RemoteRef with the server side: exporting a remote object as a stub and reporting the
 * host of the client whose call is running. The other members repeat RemoteRef's declarations.
 */
namespace java.rmi.server {
  /// <summary>
  /// Java interface java.rmi.server.ServerRef; ServerRefJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ServerRef : global::java.rmi.server.RemoteRef {
    java.rmi.server.RemoteStub exportObject(java.rmi.Remote arg0, java.lang.Object arg1);
    /// <summary>
    /// In Java this throws when the calling thread is not handling a remote call.
    /// </summary>
    java.lang.String getClientHost();
    void invoke(java.rmi.server.RemoteCall arg0);
    java.lang.Object invoke(java.rmi.Remote arg0, java.lang.reflect.Method arg1, java.lang.Object[] arg2, long arg3);
    void done(java.rmi.server.RemoteCall arg0);
    java.lang.String getRefClass(java.io.ObjectOutput arg0);
    java.rmi.server.RemoteCall newCall(java.rmi.server.RemoteObject arg0, java.rmi.server.Operation[] arg1, int arg2, long arg3);
    bool remoteEquals(java.rmi.server.RemoteRef arg0);
    int remoteHashCode();
    java.lang.String remoteToString();
    void readExternal(java.io.ObjectInput arg0);
    void writeExternal(java.io.ObjectOutput arg0);
  }
}
