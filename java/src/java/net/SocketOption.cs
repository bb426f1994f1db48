namespace java.net {
  /// <summary>
  /// Java interface java.net.SocketOption; SocketOptionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SocketOption {
    java.lang.String name();
    java.lang.Class type();
  }
}
