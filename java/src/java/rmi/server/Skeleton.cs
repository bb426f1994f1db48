namespace java.rmi.server {
  using global::System;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface java.rmi.server.Skeleton; SkeletonJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Skeleton {
    void dispatch(global::java.rmi.Remote arg0, global::java.rmi.server.RemoteCall arg1, int arg2, long arg3);
    global::java.rmi.server.Operation[] getOperations();
  }
}
