using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.UserDataHandler; UserDataHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface UserDataHandler {
    void handle(short arg0, String arg1, Object arg2, Node arg3, Node arg4);
  }
}
