using Caffeine.Jni;

namespace java.rmi {
  /// <summary>
  /// Java interface java.rmi.Remote; RemoteJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Remote {
  }
}
