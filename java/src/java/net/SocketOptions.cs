namespace java.net {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.net.SocketOptions; SocketOptionsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SocketOptions {
    java.lang.Object getOption(int arg0);
    void setOption(int arg0, java.lang.Object arg1);
  }
}
