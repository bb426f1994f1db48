namespace java.rmi.dgc {
  using global::System;
  using global::System.Collections.Generic;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.rmi.dgc.DGC; DGCJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DGC : global::java.rmi.Remote {
    void clean(java.rmi.server.ObjID[] arg0, long arg1, VMID arg2, bool arg3 );
    Lease dirty(java.rmi.server.ObjID[] arg0, long arg1, Lease arg2 );
  }
}
