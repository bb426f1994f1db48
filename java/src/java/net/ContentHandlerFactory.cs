using Caffeine.Jni;

namespace java.net {
  /// <summary>
  /// Java interface java.net.ContentHandlerFactory; ContentHandlerFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ContentHandlerFactory {
    ContentHandler createContentHandler(java.lang.String arg0);
  }
}
